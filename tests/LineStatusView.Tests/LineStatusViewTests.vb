''' <summary>
''' Exercises the line status viewer through its default forms, one fresh UI thread per case via
''' Run, with the settings file built from space-separated keys under [System] or left absent. Most
''' cases show Form1, then check the address it builds, the browser offset and window heights, which
''' window stays visible, and what ends up in the settings file. Account supplies the login keys so
''' that each case only appends size and view. Pump is used wherever the result appears on a later
''' timer tick rather than during Show or a click.
''' </summary>
Public Class LineStatusViewTests
    ''' <summary>
    ''' Ends in a space so settings can be appended directly; Run turns every space into a line
    ''' break, so no value here may contain a space.
    ''' </summary>
    Const Account As String = "accnum=123 user=alice password=p&w#1 "
    ''' <summary>
    ''' The expected tail of every address for Account: the password p&amp;w#1 appears with &amp; as
    ''' %26 and # as %23.
    ''' </summary>
    Const Query As String = "?username=alice&password=p%26w%231"

    <Fact>
    Sub StartBringsUpForm1AsMainWindow()
        Run(Account & "size=3 view=1",
            Sub(forms)
                Dim main As Form = Nothing
                Dim first As Form = Nothing
                ' Idle fires only once the message loop started by the entry point is running, so
                ' the main form is read and Exit clicked from inside that loop; the Nothing check
                ' stops later idle events from repeating it.
                AddHandler Application.Idle,
                    Sub()
                        If main IsNot Nothing Then Exit Sub
                        'the main window My.Application runs, which it keeps Protected
                        main = GetType(ApplicationServices.WindowsFormsApplicationBase).GetProperty("MainForm", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(LineStatusView.My.MyProject.Application)
                        first = forms.Form1
                        forms.Form1.ExitToolStripMenuItem.PerformClick()
                    End Sub
                ' Runs the program's Main on this STA thread and returns only after the Exit click
                ' ends its message loop.
                GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
                Assert.Same(first, main)
                Assert.Equal("Line Status Viewer  v5", main.Text)
                Assert.True(main.IsDisposed)
            End Sub)
    End Sub

    ''' <summary>
    ''' view picks the page and the browser offset (1 gives the operator panel at -85, 0 gives
    ''' active extensions at -150); an empty size leaves Form1 200 high instead of 300.
    ''' </summary>
    <Theory>
    <InlineData("size=3 view=1", "app/basic_operator_panel/index.php", -85, 300)>
    <InlineData("size=3 view=0", "app/active_extensions/active_extensions.php", -150, 300)>
    <InlineData("size= view=1", "app/basic_operator_panel/index.php", -85, 200)>
    Sub MainWindowShowsTheLineStatus(settings As String, page As String, top As Integer, height As Integer)
        Run(Account & settings,
            Sub(forms)
                forms.Form1.Show()
                Assert.Equal("pbx123.pbxhost.example/" & page & Query, forms.Form1.txtUrl.Text)
                Assert.Equal(top, forms.Form1.WebBrowser1.Top)
                Assert.Equal(height, forms.Form1.Height)
            End Sub)
    End Sub

    <Fact>
    Sub ViewOptionIsSavedAndSwitchesTheAddress()
        Run(Account & "size=3 view=1",
            Sub(forms)
                forms.Form1.Show()
                ' Setting Checked without a click is enough to write view to the file and rebuild
                ' the address.
                forms.Form1.CheckBox1.Checked = False
                Assert.Equal("0", ReadINI("System", "view", Ini))
                Assert.EndsWith("app/active_extensions/active_extensions.php" & Query, forms.Form1.txtUrl.Text)
                forms.Form1.CheckBox1.Checked = True
                Assert.Equal("1", ReadINI("System", "view", Ini))
                Assert.EndsWith("app/basic_operator_panel/index.php" & Query, forms.Form1.txtUrl.Text)
            End Sub)
    End Sub

    <Fact>
    Sub LinesViewShowsForm3InsteadOfForm1()
        Run(Account & "size=12 view=1",
            Sub(forms)
                forms.Form1.Show()
                ' Form1 hides itself only after Show returns, so the check waits up to five
                ' seconds; size 12 here gives Form3 305 high, against 225 for size 11 below.
                Pump(Function() Not forms.Form1.Visible)
                Assert.False(forms.Form1.Visible)
                Assert.True(forms.Form3.Visible)
                Assert.Equal(305, forms.Form3.Height)
                Assert.Equal("pbx123.pbxhost.example/app/basic_operator_panel/index.php" & Query, forms.Form3.txtUrl.Text)
            End Sub)
    End Sub

    <Fact>
    Sub ProfileCallsKeepEachKeyInItsSection()
        ' No user key is written, so the later read of user shows that WriteINI adds a missing
        ' key.
        Run("accnum=123 size=3",
            Sub(forms)
                Assert.True(CheckIni(Ini))
                Assert.False(CheckIni("missing.ini"))
                WriteINI("System", "accnum", "456", Ini)
                WriteINI("System", "user", "bob", Ini)
                ' Same key name in another section, which must not overwrite the System value 456.
                WriteINI("Other", "accnum", "9", Ini)
                ' size keeps its file value 3, and a key never written reads back as an empty
                ' string.
                Assert.Equal({"456", "bob", "3", "9", ""},
                             {ReadINI("System", "accnum", Ini), ReadINI("System", "user", Ini), ReadINI("System", "size", Ini),
                              ReadINI("Other", "accnum", Ini), ReadINI("Other", "user", Ini)})
            End Sub)
    End Sub

    <Fact>
    Sub FirstStartWithNoAccountOpensTheSettings()
        ' With no file, CheckIni fails and showing Form1 opens Form2 instead.
        Run(Nothing,
            Sub(forms)
                forms.Form1.Show()
                Assert.True(forms.Form2.Visible)
            End Sub)
    End Sub

    <Theory>
    <InlineData("3")>
    <InlineData("12")>
    Sub SettingsMenuShowsTheSavedValues(size As String)
        Run(Account & "size=" & size & " view=1",
            Sub(forms)
                forms.Form1.Show()
                ' Size 3 keeps Form1 up while 12 switches to Form3, so the menu is clicked on
                ' whichever window is showing.
                If size = "3" Then forms.Form1.SettingsToolStripMenuItem.PerformClick()
                If size = "12" Then forms.Form3.SettingsToolStripMenuItem.PerformClick()
                With forms.Form2
                    Assert.True(.Visible)
                    Assert.Equal({"123", "alice", "p&w#1", size}, {.TextBox1.Text, .TextBox2.Text, .TextBox3.Text, .TextBox4.Text})
                End With
            End Sub)
    End Sub

    <Theory>
    <InlineData("3")>
    <InlineData("11")>
    Sub SaveStoresTheSettingsAndShowsTheNewLineStatus(size As String)
        Run(Nothing,
            Sub(forms)
                forms.Form1.Show()
                With forms.Form2
                    .TextBox1.Text = "456"
                    .TextBox2.Text = "bob"
                    .TextBox3.Text = "pw2"
                    .TextBox4.Text = size
                    .Button1.PerformClick()
                    Assert.False(.Visible)
                End With
                Assert.Equal({"456", "bob", "pw2", size},
                             {ReadINI("System", "accnum", Ini), ReadINI("System", "user", Ini), ReadINI("System", "password", Ini), ReadINI("System", "size", Ini)})
                ' Save only enables Form1's Timer2, so the new address appears on a later tick.
                Pump(Function() forms.Form1.txtUrl.Text <> "")
                Assert.StartsWith("pbx456.pbxhost.example/", forms.Form1.txtUrl.Text)
                Assert.EndsWith("?username=bob&password=pw2", forms.Form1.txtUrl.Text)
                ' Size 11 already switches to Form3, as 12 does; 3 does not.
                Assert.Equal(size = "11", forms.Form3.Visible)
                If size = "11" Then Assert.Equal(225, forms.Form3.Height)
            End Sub)
    End Sub

    <Theory>
    <InlineData("3")>
    <InlineData("12")>
    Sub FileExitDisposesBothWindows(size As String)
        Run(Account & "size=" & size & " view=1",
            Sub(forms)
                Dim main = forms.Form1
                Dim lines = forms.Form3
                main.Show()
                ' Exit from either window must dispose both.
                If size = "3" Then main.ExitToolStripMenuItem.PerformClick()
                If size = "12" Then lines.ExitToolStripMenuItem.PerformClick()
                Assert.True(main.IsDisposed)
                Assert.True(lines.IsDisposed)
            End Sub)
    End Sub
End Class

''' <summary>
''' Reads connection settings from an INI file, builds a PBX web-panel address from the account
''' number, user name and password, and loads it in WebBrowser1. Form1_Load and Timer2_Tick fill the
''' text boxes from the file and then call homepage, which builds the address and navigates. The
''' view check box picks the operator panel or the active-extensions page and saves its choice, and
''' Timer1 retries a failed navigation through tsbGo. The size setting sets the window height and
''' decides whether this form or Form3 is shown.
''' </summary>
Public Class Form1
    'set by the first of the windows' Disposed handlers, so that each close runs them once
    Friend Shared Quitting As Boolean

    Private Sub Form1_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If Quitting Then Exit Sub
        Quitting = True
        Me.Dispose()
        Form2.Dispose()
        Form3.Dispose()
    End Sub


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        Dim path As String
        path = "c:\officephones\settings.ini"
        Me.TextBox1.Text = ReadINI("System", "accnum", path)

        Me.TextBox2.Text = ReadINI("System", "user", path)

        Me.TextBox3.Text = ReadINI("System", "password", path)

        Me.TextBox4.Text = ReadINI("System", "size", path)

        Me.txtUrl.Text = ReadINI("System", "url", path)

        ' A blank or non-numeric view value makes CInt fail, so On Error Resume Next skips this
        ' line and the box keeps its state. A value that changes the state raises CheckedChanged,
        ' which saves it and navigates before homepage runs.
        Me.CheckBox1.CheckState = CInt(ReadINI("System", "view", path))
        If CheckBox1.Checked = True Then WebBrowser1.Top = -85
        If CheckBox1.Checked = False Then WebBrowser1.Top = -150

        ' The size digits get "00" appended, so size 6 gives "600" and a height of 600. A blank
        ' size gives "000", which the next line replaces.
        Me.Height = CInt(Val(TextBox4.Text) & "00")
        If Me.TextBox4.Text = "" Then Me.Height = 200

        ' Without an account number no address can be built, so Form2 is shown and navigation is
        ' skipped.
        If Me.TextBox1.Text = "" Then Form2.Show()
        If Me.TextBox1.Text = "" Then Exit Sub

        homepage()
    End Sub
    Private Sub homepage()
        On Error Resume Next

        If CheckBox1.Checked = True Then WebBrowser1.Top = -85
        If CheckBox1.Checked = True Then Me.txtUrl.Text = "pbx" & Me.TextBox1.Text & ".pbxhost.example/app/basic_operator_panel/index.php?username=" & System.Uri.EscapeDataString(Me.TextBox2.Text) & "&password=" & System.Uri.EscapeDataString(Me.TextBox3.Text)

        If CheckBox1.Checked = False Then Me.txtUrl.Text = "pbx" & Me.TextBox1.Text & ".pbxhost.example/app/active_extensions/active_extensions.php?username=" & System.Uri.EscapeDataString(Me.TextBox2.Text) & "&password=" & System.Uri.EscapeDataString(Me.TextBox3.Text)
        If CheckBox1.Checked = False Then WebBrowser1.Top = -150


        ' Under On Error Resume Next, a malformed address fails silently here, with no message.
        WebBrowser1.Url = New System.Uri("https://" & txtUrl.Text)

        ' Size values above 9 swap this window for Form3, and values below 10 do the reverse. A
        ' value such as 9.5 passes both tests, so the later pair leaves this window showing.
        If Val(TextBox4.Text) > 9 Then Me.Hide()
        If Val(TextBox4.Text) > 9 Then Form3.Show()

        If Val(TextBox4.Text) < 10 Then Form3.Hide()
        If Val(TextBox4.Text) < 10 Then Me.Show()
    End Sub

    Private Sub tsbGo_Click(sender As System.Object, e As System.EventArgs) Handles tsbGo.Click

        Try

            WebBrowser1.Url = New System.Uri("https://" & txtUrl.Text)
        Catch
            Timer1.Enabled = False
            MsgBox("Could not connect to site.")
        End Try

    End Sub

    ''' <summary>
    ''' Repeats the navigation through the Go button, then stops itself, so each enabling gives one
    ''' retry.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        tsbGo.PerformClick()
        Timer1.Enabled = False
        Me.TopMost = True
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Dim path As String
        path = "c:\officephones\settings.ini"
        ' CheckState is saved as its integer (0 or 1), the same form Form1_Load reads back with
        ' CInt.
        WriteINI("System", "view", CStr(CInt(CheckBox1.CheckState)), path)
        If CheckBox1.Checked = True Then WebBrowser1.Top = -85

        If CheckBox1.Checked = True Then Me.txtUrl.Text = "pbx" & Me.TextBox1.Text & ".pbxhost.example/app/basic_operator_panel/index.php?username=" & System.Uri.EscapeDataString(Me.TextBox2.Text) & "&password=" & System.Uri.EscapeDataString(Me.TextBox3.Text)

        If CheckBox1.Checked = False Then Me.txtUrl.Text = "pbx" & Me.TextBox1.Text & ".pbxhost.example/app/active_extensions/active_extensions.php?username=" & System.Uri.EscapeDataString(Me.TextBox2.Text) & "&password=" & System.Uri.EscapeDataString(Me.TextBox3.Text)

        If CheckBox1.Checked = False Then WebBrowser1.Top = -150


        Try

            WebBrowser1.Url = New System.Uri("https://" & txtUrl.Text)
        Catch
            ' A failure here arms Timer1, so the Go button is clicked again on its next tick.
            Timer1.Enabled = True
            MsgBox("Could not connect to site.")
        End Try


    End Sub

    Private Sub SettingsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        Form2.Show()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' This raises Form1_Disposed, which also disposes Form2 and Form3.
        Me.Dispose()
    End Sub

    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick

        ' Disabled first so the reload runs once per enabling, even if a later line fails under On
        ' Error Resume Next.
        Timer2.Enabled = False

        On Error Resume Next

        Dim path As String
        path = "c:\officephones\settings.ini"
        Me.TextBox1.Text = ReadINI("System", "accnum", path)

        Me.TextBox2.Text = ReadINI("System", "user", path)

        Me.TextBox3.Text = ReadINI("System", "password", path)

        Me.TextBox4.Text = ReadINI("System", "size", path)

        Me.txtUrl.Text = ReadINI("System", "url", path)

        Me.CheckBox1.CheckState = CInt(ReadINI("System", "view", path))
        If CheckBox1.Checked = True Then WebBrowser1.Top = -85
        If CheckBox1.Checked = False Then WebBrowser1.Top = -150

        Me.Height = CInt(Val(TextBox4.Text) & "00")
        If Me.TextBox4.Text = "" Then Me.Height = 200

        homepage()


    End Sub
End Class

Public Class Form3

    Private Sub Form3_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        'when the program is being closed make sure to unload each form
        If Form1.Quitting Then Exit Sub
        Form1.Quitting = True
        Form1.Dispose()
        Form2.Dispose()
        Me.Dispose()
    End Sub

    Private Sub Form3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        'define the ini-file
        Dim iniFile As String
        'point the iniFile to the configuration file
        iniFile = "c:\officephones\settings.ini"
        TextBox1.Text = ReadINI("System", "accnum", iniFile)
        TextBox2.Text = ReadINI("System", "user", iniFile)
        TextBox3.Text = ReadINI("System", "password", iniFile)
        TextBox4.Text = ReadINI("System", "size", iniFile)
        txtUrl.Text = ReadINI("System", "url", iniFile)

        'next will change the overall size and the position of the view
        If TextBox4.Text = "10" Then
            Form1.Hide()
        End If
        If TextBox4.Text = "11" Then
            Form1.Hide()
        End If
        If TextBox4.Text = "12" Then
            Form1.Hide()
        End If
        If TextBox4.Text = "13" Then
            Form1.Hide()
        End If
        If TextBox4.Text = "14" Then
            Form1.Hide()
        End If
        If TextBox4.Text = "15" Then
            Form1.Hide()
        End If
        If TextBox4.Text = "16" Then
            Form1.Hide()
        End If
        If TextBox4.Text = "10" Then
            Me.Height = 145
        End If
        If TextBox4.Text = "11" Then
            Me.Height = 225
        End If
        If TextBox4.Text = "12" Then
            Me.Height = 305
        End If
        If TextBox4.Text = "13" Then
            Me.Height = 385
        End If
        If TextBox4.Text = "14" Then
            Me.Height = 410
        End If
        If TextBox4.Text = "15" Then
            Me.Height = 500
        End If
        If TextBox4.Text = "16" Then
            Me.Height = 550
        End If
        WebBrowser1.Top = -100
        homepage()
    End Sub

    Private Sub homepage()
        On Error Resume Next
        'initial homepage
        'if you are using http replace the  https:// with http://

        'Assemble URL

        'create the url used to log in to the website

        txtUrl.Text = ("pbx" & TextBox1.Text & ".pbxhost.example/app/basic_operator_panel/index.php?username=" & Uri.EscapeDataString(TextBox2.Text) & "&password=" & Uri.EscapeDataString(TextBox3.Text))
        'this is the URL for the webbrowser
        WebBrowser1.Url = New Uri("https://" & txtUrl.Text)

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Form1.Dispose()
        Me.Dispose()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        'For button view 1 through 4 it is always on top
        'for Lines view will hide
        If TextBox4.Text = "10" Then
            Form1.Hide()
        End If
        If TextBox4.Text = "11" Then
            Form1.Hide()
        End If
        If TextBox4.Text = "12" Then
            Form1.Hide()
        End If
        If TextBox4.Text = "13" Then
            Form1.Hide()
        End If
        If TextBox4.Text = "14" Then
            Form1.Hide()
        End If
        If TextBox4.Text = "15" Then
            Form1.Hide()
        End If
        If TextBox4.Text = "16" Then
            Form1.Hide()
        End If
        If Form2.TextBox4.Text = "10" Then
            Me.Height = 145
        End If
        If Form2.TextBox4.Text = "11" Then
            Me.Height = 225
        End If
        If Form2.TextBox4.Text = "12" Then
            Me.Height = 305
        End If
        If Form2.TextBox4.Text = "13" Then
            Me.Height = 385
        End If
        If Form2.TextBox4.Text = "14" Then
            Me.Height = 410
        End If
        If Form2.TextBox4.Text = "15" Then
            Me.Height = 500
        End If
        If Form2.TextBox4.Text = "16" Then
            Me.Height = 550
        End If

        'move webbrowser into position
        WebBrowser1.Top = -100


    End Sub

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        Form2.Show()
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

    End Sub
End Class

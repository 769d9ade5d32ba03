Public Class Form2

    Private Sub Form2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'define the ini-file
        Dim iniFile As String
        iniFile = "c:\officephones\settings.ini"
        'show the saved settings when there are any
        If CheckIni(iniFile) = False Then Exit Sub
        TextBox1.Text = ReadINI("System", "accnum", iniFile)
        TextBox2.Text = ReadINI("System", "user", iniFile)
        TextBox3.Text = ReadINI("System", "password", iniFile)
        TextBox4.Text = ReadINI("System", "size", iniFile)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim iniFile As String
        iniFile = "c:\officephones\settings.ini"
        'the profile call does not create the folder
        If CheckIni(iniFile) = False Then My.Computer.FileSystem.CreateDirectory("c:\officephones")
        WriteINI("System", "accnum", TextBox1.Text, iniFile)
        WriteINI("System", "user", TextBox2.Text, iniFile)
        WriteINI("System", "password", TextBox3.Text, iniFile)
        WriteINI("System", "size", TextBox4.Text, iniFile)
        'the main window reloads the settings and shows the new line status
        Form1.Timer2.Enabled = True
        Me.Hide()
    End Sub
End Class

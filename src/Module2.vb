Imports System.Text
Module Module2

    Public Declare Ansi Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" ( _
    ByVal lpApplicationname As String, _
    ByVal lpKeyname As String, _
    ByVal lpString As String, _
    ByVal lpFileName As String) As Int32

    Public Declare Auto Function GetPrivateProfileString Lib "kernel32" ( _
    ByVal lpAppName As String, _
    ByVal lpKeyName As String, _
    ByVal lpDefault As String, _
    ByVal lpReturnedString As StringBuilder, _
    ByVal nSize As Integer, _
    ByVal lpFileName As String) As Integer

    ' this function will be used to load the variables from the ini file
    Public Function ReadINI(ByVal iSection As String, ByVal iKeyName As String, ByVal iFileName As String)
        Dim strTemp As StringBuilder
        ' this try will be used to see if the file can be read 
        Try
            strTemp = New StringBuilder(1024)
            GetPrivateProfileString(iSection, iKeyName, "", strTemp, strTemp.Capacity, iFileName)
            Return strTemp.ToString
        Catch ex As Exception ' you can remove this however it will not stop with a windows exception 
            MsgBox(ex.Message)
            Return Nothing
        End Try
    End Function

    Public Sub WriteINI(ByVal iSection As String, ByVal iKeyName As String, ByVal iNewString As String, ByVal iFileName As String)
        ' this try will be used to see if the file can be written to
        Try
            WritePrivateProfileString(iSection, iKeyName, iNewString, iFileName)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Function CheckIni(ByVal iFileName As String) As Boolean

        'this will check to see if the ini file is there.

        If My.Computer.FileSystem.FileExists(iFileName) Then
            Return True

        Else
            Return False
        End If
    End Function
End Module

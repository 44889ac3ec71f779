''' <summary>
''' Reads string values from Config.ini in the application's directory through the ANSI Win32
''' profile API, and exposes the matching write call publicly.
''' </summary>
Public Class IniHelper

    Private Declare Ansi Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Public Declare Ansi Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    Public Function GetProfileInfor(ByVal strTitle As String, ByVal strKey As String) As String
        Dim rtn As Integer
        Dim strBuffer As String = Space(255)
        Dim strDefaultvalue As String = ""
        ' Must match the buffer length above, so a value longer than 254 characters comes back
        ' truncated.
        Dim lSize As Integer = 255
        Dim strPath As String = My.Application.Info.DirectoryPath + "\Config.ini"
        rtn = GetPrivateProfileString(strTitle, strKey, strDefaultvalue, strBuffer, lSize, strPath)
        ' The call returns the count of characters copied, so Mid drops the trailing padding
        ' spaces; a missing key yields the empty default and a count of 0, so the result is "".
        GetProfileInfor = Mid(strBuffer, 1, rtn)

    End Function
End Class

Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic

''' <summary>
''' Every file name passed to ReadKey and WriteKey is resolved against strINIFilePath. That path is
''' the parent folder of the per-user app data path, with a trailing separator and one folder name
''' substituted.
''' </summary>
Module modINIFile
    ''Gets INI file containg all paths
    Public strINIFilePath As String = (Application.UserAppDataPath.Substring(0, Application.UserAppDataPath.LastIndexOf(IO.Path.DirectorySeparatorChar)) + IO.Path.DirectorySeparatorChar).Replace("WelroNex", "RennoRen")
    Public Declare Auto Function GetPrivateProfileString Lib "kernel32" (ByVal lpAppName _
      As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString _
      As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    Public Function ReadKey(ByVal strINIFileName As String, ByVal strSection As String, ByVal strKey As String) As String
        ' Values longer than this 25500-character buffer come back truncated.
        Dim strReturnedString As String = Space(25500)
        ' A missing section or key returns "0", never an empty string.
        Dim strDefault As String = "0"
        Dim intStr As Integer = strReturnedString.Length
        ' The call returns the count of characters copied, excluding the terminating null, so Left
        ' drops the null and the leftover padding.
        Dim intRetVal As Integer = GetPrivateProfileString(strSection, strKey, strDefault, strReturnedString, intStr, strINIFilePath + strINIFileName)
        'retorns the number of characters copied to the buffer (or zero if it reached the end)

        Return Left(strReturnedString, intRetVal)
    End Function


#Disable Warning IDE1006 ' Naming Styles
    Private Declare Function WritePrivateProfileStringA Lib "kernel32.dll" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
#Enable Warning IDE1006 ' Naming Styles

    ''' <summary>
    ''' The API's result is discarded, so a failed write is not reported to the caller.
    ''' </summary>
    Public Sub WriteKey(ByVal strINIFileName As String, ByVal strSection As String, ByVal strKey As String, ByVal strValue As String)
        IO.Directory.CreateDirectory(strINIFilePath)
        Call WritePrivateProfileStringA(strSection, strKey, strValue, strINIFilePath + strINIFileName)
    End Sub

End Module

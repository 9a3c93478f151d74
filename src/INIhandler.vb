Imports System.IO

Module INIhandler

    Public Declare Ansi Function GetPrivateProfileString Lib "kernel32.dll" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Public Declare Ansi Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Long

    ''' <summary>
    ''' Reads one key through the Windows profile API into a 1024-character buffer. A value longer
    ''' than 1023 characters comes back cut short, and a missing key yields strDefault.
    ''' </summary>
    Public Function INI_ReadValueFromFile(ByVal strSection As String, ByVal strKey As String, ByVal strDefault As String, ByVal strFile As String) As String

        Dim strTmp As String
        Dim lngReturnvalue As Integer

        strTmp = Space(1024)

        lngReturnvalue = GetPrivateProfileString(strSection, strKey, strDefault, strTmp, strTmp.Length, strFile)

        ' If the call left a nonzero Win32 error, a message box is shown, but the function still
        ' returns whatever was copied.
        If Err.LastDllError Then
            MsgBox("Setting " & strSection & "-" & strKey & " in " & strFile & " not found!")
        End If

        ' The call returns the number of characters it copied, so this drops the padding spaces
        ' and the terminating null.
        INI_ReadValueFromFile = strTmp.Substring(0, lngReturnvalue) 'Returnvalue Stripping out non-Character Fates

    End Function

    ''' <summary>
    ''' Performs the same read as INI_ReadValueFromFile but shows no message box, so a missing key
    ''' passes silently and strDefault is returned.
    ''' </summary>
    Public Function INI_ReadValueFromFile2(ByVal strSection As String, ByVal strKey As String, ByVal strDefault As String, ByVal strFile As String) As String

        Dim strTmp As String
        Dim lngReturnvalue As Integer

        strTmp = Space(1024)

        lngReturnvalue = GetPrivateProfileString(strSection, strKey, strDefault, strTmp, strTmp.Length, strFile)

        INI_ReadValueFromFile2 = strTmp.Substring(0, lngReturnvalue) 'Returnvalue Stripping out non-Character Fates

    End Function

    Public Sub INI_WriteValueToFile(ByVal strSection As String, ByVal strKey As String, ByVal str As String, ByVal strFile As String)

        WritePrivateProfileString(strSection, strKey, str, strFile)

    End Sub

    ''' <summary>
    ''' Scans the file line by line for a line that equals "[strSection]" after trimming. The match
    ''' is case-sensitive, and FileMode.Open throws if the file does not exist.
    ''' </summary>
    Public Function INI_SectionPresent(ByVal strFile As String, ByVal strSection As String) As Boolean

        Dim objFileStream As FileStream
        Dim objStreamReader As StreamReader

        objFileStream = New FileStream(strFile, FileMode.Open)
        objStreamReader = New StreamReader(objFileStream)

        Do While objStreamReader.Peek <> -1
            If objStreamReader.ReadLine.Trim = "[" & strSection & "]" Then
                objStreamReader.Close()
                Return True
            End If
        Loop

        objStreamReader.Close()

        Return False

    End Function

End Module

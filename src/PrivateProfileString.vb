''' <summary>
''' Reads and writes INI-style key values through the ANSI Windows profile-string functions. GetIni
''' fills a fixed 255-character buffer and trims it at the first null character. PutIni hands its
''' arguments straight to the writer.
''' </summary>
Module PrivateProfileString
    ''' <summary>
    ''' The "A" alias makes the runtime pass each String as an ANSI string.
    ''' </summary>
    Declare Function WritePrivateProfileString Lib "KERNEL32.DLL" Alias _
            "WritePrivateProfileStringA" (ByVal lpAppName As String, _
                                          ByVal lpKeyName As String, _
                                          ByVal lpString As String, _
                                          ByVal lpFileName As String) As Integer


    ''' <summary>
    ''' With the ANSI alias, the API writes into the passed Buffer string, and nSize caps the
    ''' characters it copies, including the terminating null.
    ''' </summary>
    Declare Function GetPrivateProfileString Lib "KERNEL32.DLL" Alias _
            "GetPrivateProfileStringA" (ByVal lpAppName As String, _
                                        ByVal lpKeyName As String, _
                                        ByVal lpDefault As String, _
                                        ByVal lpReturnedString As String, _
                                        ByVal nSize As Integer, _
                                        ByVal lpFileName As String) As Integer


    ''' <summary>
    ''' Returns the stored value, or Defaults when the key is missing; values longer than 254
    ''' characters come back cut short.
    ''' </summary>
    Public Function GetIni(ByVal ApName As String, _
                           ByVal KeyName As String, _
                           ByVal Defaults As String, _
                           ByVal Filename As String) As String

        Dim Buffer As String
        Dim iResult As Integer


        Buffer = Space(255)  ' 受信領域を確保

        iResult = GetPrivateProfileString(ApName, _
                                          KeyName, _
                                          Defaults, _
                                          Buffer, _
                                          Len(Buffer), _
                                          Filename)

        ' The API ends its text with a null, so InStr finds the end: a stored value of "abc" puts
        ' the null at position 4, and Left keeps 3 characters.
        GetIni = Left(Buffer, InStr(Buffer, Chr(0)) - 1)
    End Function

    Public Sub PutIni(ByVal ApName As String, _
                      ByVal KeyName As String, _
                      ByVal Param As String, _
                      ByVal Filename As String)

        Dim iResult As Integer

        ' Stores Param under KeyName in section ApName of Filename, so a later GetIni with the
        ' same section, key and file reads it back.
        iResult = WritePrivateProfileString(ApName, _
                                            KeyName, _
                                            Param, _
                                            Filename)

    End Sub
End Module

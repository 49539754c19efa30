Module GetSpecialFoldersModule
    Private Declare Function SHGetFolderPath Lib  _
            "shfolder" Alias "SHGetFolderPathA" ( _
            ByVal hwndOwner As Integer, ByVal nFolder As Integer, _
            ByVal hToken As Integer, ByVal dwFlags As Integer, _
            ByVal pszPath As String) As Integer

    Const S_OK = 0
    Const S_FALSE = 1
    Const E_INVALIDARG = &H80070057

    Const CSIDL_LOCAL_APPDATA = &H1C
    ' < user name >\Local Settings\Application Data (non roaming)

    Const CSIDL_FLAG_CREATE = &H8000
    ' combine with CSIDL_ value to force folder creation in SHGetFolderPath()

    Const CSIDL_APPDATA = 26
    ' < user name >\Application Data

    Const CSIDL_COMMON_APPDATA = 35
    ' All Users\Application Data

    Const CSIDL_COMMON_DOCUMENTS = 46
    ' All Users\Documents

    Const SHGFP_TYPE_CURRENT As Short = 0
    ' current value for user, verify it exists

    Const SHGFP_TYPE_DEFAULT As Short = 1
    ' default value, may not exist

    Const MAX_PATH As Short = 260

    Function GetSpecialFolder() As String
        Dim r As Integer
        Dim dir As String

        GetSpecialFolder = ""
        ' The ANSI call writes into this string, so it must already hold MAX_PATH characters. The
        ' path ends at the first null.
        dir = New String(Chr(0), MAX_PATH)
        ' can be called on Win9x, WinNT4 or later versions of Windows

        ' Try CSIDL_COMMON_DOCUMENTS & do not verify existence.

        r = SHGetFolderPath(0, CSIDL_COMMON_DOCUMENTS + CSIDL_FLAG_CREATE, 0, SHGFP_TYPE_CURRENT, dir)
        ' Adding CSIDL_FLAG_CREATE asks the shell to create the shared documents folder if it is
        ' absent. Any result other than S_OK leaves the empty string.
        Select Case r
            Case S_OK
                dir = Left(dir, InStr(1, dir, Chr(0)) - 1)
                GetSpecialFolder = dir

            Case S_FALSE
                GetSpecialFolder = ""

            Case E_INVALIDARG
                GetSpecialFolder = ""

        End Select

    End Function
End Module

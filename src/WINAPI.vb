''' <summary>
''' Holds Win32 message constants, ANSI declarations of SendMessage and GetPrivateProfileString,
''' shared hook state, and a helper that reads one INI value through IniFileClass.
''' </summary>
Module WINAPI

    Public Const LB_FINDSTRING As Integer = &H18F    'LISTBOX
    Public Const GWL_WNDPROC As Integer = -4
    Public IsHooked As Boolean
    Public Const WM_SIZE As Integer = &H5
    Public Const WM_PAINT As Integer = &HF

    Public lpPrevWndProc As Long
    Public gHW As Long

    ''' <summary>
    ''' lParam is typed as String, which suits messages like LB_FINDSTRING whose lParam is the text
    ''' to search for.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As Long, ByVal wMsg As Long, ByVal wParam As Long, ByVal lParam As String) As Long
    Public Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Long, ByVal lpFileName As String) As Long

    Public Function Get_INI_String(INIFile As String, SectionName As String, KeyName As String, DefaultValue As String) As String
        Dim IniObj As IniFileClass

        ' A new IniFileClass loads the file again on every call.
        IniObj = New IniFileClass
        IniObj.Load(INIFile, False)

        Dim Valor As String = IniObj.GetKeyValue(SectionName, KeyName)
        ' An empty value falls back to DefaultValue, and so does Nothing, since VB treats Nothing
        ' as equal to "".
        If Valor <> "" Then
            Return Valor
        Else
            Return DefaultValue
        End If

    End Function

End Module

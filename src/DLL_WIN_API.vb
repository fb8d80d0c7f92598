Module DLL_WIN_API
    Public Const FOF_DELETE As Integer = &H3
    ''' <summary>
    ''' FOF_ALLOWUNDO and FOF_NOCONFIRMATION are separate bits, so combining them with Or gives
    ''' &amp;H40 Or &amp;H10 = &amp;H50 for FFLAGS.
    ''' </summary>
    Public Const FOF_ALLOWUNDO As Integer = &H40
    Public Const FOF_NOCONFIRMATION As Integer = &H10

    ''' <summary>
    ''' Field order follows the Windows SHFILEOPSTRUCT that SHFileOperation reads, and PFROM is read
    ''' as a list that ends in two null characters.
    ''' </summary>
    Public Structure SHFILEOPSTRUCT
        Public hwnd As Integer
        Public WFUNC As Integer
        Public PFROM As String
        Public PTO As String
        Public FFLAGS As Short
        Public FABORTED As Boolean
        Public HNAMEMAPS As Integer
        Public SPROGRESS As String
    End Structure

    Public Declare Function SHFileOperation Lib "shell32.dll" Alias "SHFileOperationA" (ByRef lpFileOp As SHFILEOPSTRUCT) As Integer
    ''' <summary>
    ''' ShellExecute returns a value above 32 on success.
    ''' </summary>
    Public Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Integer, ByVal OPERATION As String, ByVal FILENAME As String, ByVal PARAMETERS As String, ByVal PATH As String, ByVal SHOWCMD As Integer) As Integer
    Public Declare Function InternetCheckConnection Lib "wininet.dll" Alias "InternetCheckConnectionA" (ByVal URL As String, ByVal flags As Integer, ByVal Reserved As Integer) As Short
    ''' <summary>
    ''' StartPage and EndPage are called as a pair around each page drawn on a printer device
    ''' context.
    ''' </summary>
    Public Declare Function EndPage Lib "gdi32.dll" (ByVal hdc As IntPtr) As Integer
    Public Declare Function StartPage Lib "gdi32.dll" (ByVal hdc As IntPtr) As Integer

End Module

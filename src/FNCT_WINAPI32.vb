Module FNCT_WINAPI32
    ''' <summary>
    ''' These are index values for GetSystemMetrics, which returns the size in pixels of the frame,
    ''' edge, caption or menu element named.
    ''' </summary>
    Public Const SM_CXFRAME As Short = 32
    Public Const SM_CYFRAME As Short = 33
    Public Const SM_CXEDGE As Short = 45
    Public Const SM_CYEDGE As Short = 46
    Public Const SM_CYCAPTION As Short = 4
    Public Const SM_CYMENU As Short = 15

    Declare Function GETSYSTEMMETRICS Lib "user32" Alias "GetSystemMetrics" (ByVal Index As Short) As Short
End Module

Option Strict Off
Option Explicit On
''' <summary>
''' Reads blocks that only files saved by earlier program versions carry, so the fields after them
''' are read in step.
''' </summary>
Module INPUT_PVER_GAS

    ''' <summary>
    ''' Reads the relief valve line that version 2 files hold ahead of the supply values and returns
    ''' it in OPENING_TYPE, leaving the file at the first supply value.
    ''' </summary>
    Public Sub RLF_EQ_VER2(ByRef FNO As Short, ByRef OPENING_TYPE As String)
        OPENING_TYPE = LineInput(FNO)
    End Sub

End Module

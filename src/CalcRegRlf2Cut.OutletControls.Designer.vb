Partial Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form

    Public WithEvents LBL_CALC_STK2 As Label
    Public WithEvents LBL_OUTP_STK2 As Label
    Public WithEvents FRM_STK2 As GroupBox
    Public WithEvents TB_STK2 As TabPage
    Public WithEvents TB_BOTTOM2 As TabControl
    Public WithEvents TB_STAGE2 As TabPage
    Public WithEvents CMD_BACK_OUT As Button
    Public WithEvents CMD_NEXT_OUT As Button
    Public WithEvents DAT_MAXVEL_DOWN As TextBox
    Public WithEvents UNIT_LST_QUS As ComboBox
    Public WithEvents DAT_MINQ_DOWN As TextBox
    Public WithEvents DAT_MAXQ_DOWN As TextBox
    Public WithEvents COMP_OUTLET As ListBox
    Public WithEvents CMD_ADD_OUT As Button
    Public WithEvents CMD_DEL_OUT As Button
    Public WithEvents CMD_INS_OUT As Button
    Public WithEvents CMD_CLR_OUT As Button
    Public WithEvents DAT_Q_DOWN As TextBox
    Public WithEvents DAT_INP_DOWN As TextBox
    Public WithEvents DAT_OUTP_DOWN As TextBox
    Public WithEvents LBL_MAXVEL_DOWN As Label
    Public WithEvents LBL_MAXQ_DOWN As Label
    Public WithEvents LBL_DOWNQ As Label
    Public WithEvents LBL_MINQ_DOWN As Label
    Public WithEvents UNITS_QUS_OUT As Label
    Public WithEvents LBL_COMP_OUT As Label
    Public WithEvents LBL_OUTP_DOWN As Label
    Public WithEvents LBL_INP_DOWN As Label
    Public WithEvents LBL_Q_DOWN As Label
    Public WithEvents LBL_CALC_OUT As Label
    Public WithEvents FRM_OUTLET As GroupBox
    Public WithEvents TB_OUTLET As TabPage
    Public WithEvents CMD_BACK_COMP As Button
    Public WithEvents CMD_NEXT_COMP As Button
    Public WithEvents DAT_OUT_MAOP As TextBox
    Public WithEvents DAT_OUT_MAXC As TextBox
    Public WithEvents DAT_OUT_MAXA As TextBox
    Public WithEvents DAT_OUTLET As TextBox
    Public WithEvents DAT_UP2_MAOP As TextBox
    Public WithEvents DAT_INT2_MAOP As TextBox
    Public WithEvents DAT_UP2_MAXC As TextBox
    Public WithEvents DAT_INT2_MAXC As TextBox
    Public WithEvents DAT_UP2_MAXA As TextBox
    Public WithEvents DAT_INT2_MAXA As TextBox
End Class

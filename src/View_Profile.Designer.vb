<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class View_Profile
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public TT As System.Windows.Forms.ToolTip
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
    Public WithEvents _IMG_8 As System.Windows.Forms.PictureBox
    Public WithEvents _IMG_7 As System.Windows.Forms.PictureBox
    Public WithEvents _IMG_6 As System.Windows.Forms.PictureBox
    Public WithEvents _IMG_5 As System.Windows.Forms.PictureBox
    Public WithEvents IMG_COPY As System.Windows.Forms.PictureBox
    Public WithEvents IMG_MAX As System.Windows.Forms.PictureBox
    Public WithEvents IMG_PRINT As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(View_Profile))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me._IMG_8 = New System.Windows.Forms.PictureBox()
        Me._IMG_7 = New System.Windows.Forms.PictureBox()
        Me._IMG_6 = New System.Windows.Forms.PictureBox()
        Me._IMG_5 = New System.Windows.Forms.PictureBox()
        Me.IMG_COPY = New System.Windows.Forms.PictureBox()
        Me.IMG_MAX = New System.Windows.Forms.PictureBox()
        Me.IMG_MIN = New System.Windows.Forms.PictureBox()
        Me.IMG_PRINT = New System.Windows.Forms.PictureBox()
        Me.TB = New System.Windows.Forms.TabControl()
        Me.TB_COMBO = New System.Windows.Forms.TabPage()
        Me.PICT_0 = New System.Windows.Forms.PictureBox()
        Me.TB_1 = New System.Windows.Forms.TabPage()
        Me.PICT_1 = New System.Windows.Forms.PictureBox()
        Me.TB_2 = New System.Windows.Forms.TabPage()
        Me.PICT_2 = New System.Windows.Forms.PictureBox()
        Me.TB_3 = New System.Windows.Forms.TabPage()
        Me.PICT_3 = New System.Windows.Forms.PictureBox()
        Me.TB_4 = New System.Windows.Forms.TabPage()
        Me.PICT_4 = New System.Windows.Forms.PictureBox()
        CType(Me._IMG_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._IMG_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._IMG_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._IMG_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_COPY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_MAX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_MIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_PRINT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TB.SuspendLayout()
        Me.TB_COMBO.SuspendLayout()
        CType(Me.PICT_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TB_1.SuspendLayout()
        CType(Me.PICT_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TB_2.SuspendLayout()
        CType(Me.PICT_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TB_3.SuspendLayout()
        CType(Me.PICT_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TB_4.SuspendLayout()
        CType(Me.PICT_4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CMD_CLOSE
        '
        Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLOSE.Location = New System.Drawing.Point(8, 416)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(494, 25)
        Me.CMD_CLOSE.TabIndex = 0
        Me.CMD_CLOSE.Text = "&Close"
        Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit")
        Me.CMD_CLOSE.UseVisualStyleBackColor = False
        '
        '_IMG_8
        '
        Me._IMG_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._IMG_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._IMG_8.Image = CType(resources.GetObject("_IMG_8.Image"), System.Drawing.Image)
        Me._IMG_8.Location = New System.Drawing.Point(228, 4)
        Me._IMG_8.Name = "_IMG_8"
        Me._IMG_8.Size = New System.Drawing.Size(33, 33)
        Me._IMG_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._IMG_8.TabIndex = 2
        Me._IMG_8.TabStop = False
        Me.TT.SetToolTip(Me._IMG_8, "Click To Restore A Deleted Segment")
        Me._IMG_8.Visible = False
        '
        '_IMG_7
        '
        Me._IMG_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._IMG_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._IMG_7.Image = CType(resources.GetObject("_IMG_7.Image"), System.Drawing.Image)
        Me._IMG_7.Location = New System.Drawing.Point(268, 4)
        Me._IMG_7.Name = "_IMG_7"
        Me._IMG_7.Size = New System.Drawing.Size(33, 33)
        Me._IMG_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._IMG_7.TabIndex = 3
        Me._IMG_7.TabStop = False
        Me.TT.SetToolTip(Me._IMG_7, "Click To Swap A Segment's Display Sequence")
        Me._IMG_7.Visible = False
        '
        '_IMG_6
        '
        Me._IMG_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._IMG_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._IMG_6.Image = CType(resources.GetObject("_IMG_6.Image"), System.Drawing.Image)
        Me._IMG_6.Location = New System.Drawing.Point(196, 4)
        Me._IMG_6.Name = "_IMG_6"
        Me._IMG_6.Size = New System.Drawing.Size(33, 33)
        Me._IMG_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._IMG_6.TabIndex = 4
        Me._IMG_6.TabStop = False
        Me.TT.SetToolTip(Me._IMG_6, "Click To Delete A Segment From The Profile")
        Me._IMG_6.Visible = False
        '
        '_IMG_5
        '
        Me._IMG_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._IMG_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._IMG_5.Image = CType(resources.GetObject("_IMG_5.Image"), System.Drawing.Image)
        Me._IMG_5.Location = New System.Drawing.Point(156, 4)
        Me._IMG_5.Name = "_IMG_5"
        Me._IMG_5.Size = New System.Drawing.Size(33, 33)
        Me._IMG_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._IMG_5.TabIndex = 5
        Me._IMG_5.TabStop = False
        Me.TT.SetToolTip(Me._IMG_5, "Click To Find A Pipe Location In The GDI")
        Me._IMG_5.Visible = False
        '
        'IMG_COPY
        '
        Me.IMG_COPY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IMG_COPY.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_COPY.Image = CType(resources.GetObject("IMG_COPY.Image"), System.Drawing.Image)
        Me.IMG_COPY.Location = New System.Drawing.Point(116, 4)
        Me.IMG_COPY.Name = "IMG_COPY"
        Me.IMG_COPY.Size = New System.Drawing.Size(34, 33)
        Me.IMG_COPY.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IMG_COPY.TabIndex = 6
        Me.IMG_COPY.TabStop = False
        Me.TT.SetToolTip(Me.IMG_COPY, "Click To Copy The Displayed Profile To The Clipboard")
        '
        'IMG_MAX
        '
        Me.IMG_MAX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IMG_MAX.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_MAX.Image = CType(resources.GetObject("IMG_MAX.Image"), System.Drawing.Image)
        Me.IMG_MAX.Location = New System.Drawing.Point(8, 4)
        Me.IMG_MAX.Name = "IMG_MAX"
        Me.IMG_MAX.Size = New System.Drawing.Size(33, 33)
        Me.IMG_MAX.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IMG_MAX.TabIndex = 7
        Me.IMG_MAX.TabStop = False
        Me.TT.SetToolTip(Me.IMG_MAX, "Click To Maximize Screen Size")
        '
        'IMG_MIN
        '
        Me.IMG_MIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IMG_MIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_MIN.Image = CType(resources.GetObject("IMG_MIN.Image"), System.Drawing.Image)
        Me.IMG_MIN.Location = New System.Drawing.Point(40, 4)
        Me.IMG_MIN.Name = "IMG_MIN"
        Me.IMG_MIN.Size = New System.Drawing.Size(33, 33)
        Me.IMG_MIN.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IMG_MIN.TabIndex = 8
        Me.IMG_MIN.TabStop = False
        Me.TT.SetToolTip(Me.IMG_MIN, "Click To Reset Screen Size")
        '
        'IMG_PRINT
        '
        Me.IMG_PRINT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IMG_PRINT.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_PRINT.Image = CType(resources.GetObject("IMG_PRINT.Image"), System.Drawing.Image)
        Me.IMG_PRINT.Location = New System.Drawing.Point(80, 4)
        Me.IMG_PRINT.Name = "IMG_PRINT"
        Me.IMG_PRINT.Size = New System.Drawing.Size(33, 33)
        Me.IMG_PRINT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IMG_PRINT.TabIndex = 9
        Me.IMG_PRINT.TabStop = False
        Me.TT.SetToolTip(Me.IMG_PRINT, "Click To Print The Displayed Profile")
        '
        'TB
        '
        Me.TB.Controls.Add(Me.TB_COMBO)
        Me.TB.Controls.Add(Me.TB_1)
        Me.TB.Controls.Add(Me.TB_2)
        Me.TB.Controls.Add(Me.TB_3)
        Me.TB.Controls.Add(Me.TB_4)
        Me.TB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB.ItemSize = New System.Drawing.Size(42, 18)
        Me.TB.Location = New System.Drawing.Point(8, 44)
        Me.TB.Name = "TB"
        Me.TB.SelectedIndex = 0
        Me.TB.Size = New System.Drawing.Size(494, 364)
        Me.TB.TabIndex = 1
        Me.TT.SetToolTip(Me.TB, "Click Tab Heading To View A Profile")
        '
        'TB_COMBO
        '
        Me.TB_COMBO.Controls.Add(Me.PICT_0)
        Me.TB_COMBO.Location = New System.Drawing.Point(4, 22)
        Me.TB_COMBO.Name = "TB_COMBO"
        Me.TB_COMBO.Size = New System.Drawing.Size(486, 338)
        Me.TB_COMBO.TabIndex = 0
        Me.TB_COMBO.Text = "Combination"
        '
        'PICT_0
        '
        Me.PICT_0.BackColor = System.Drawing.Color.White
        Me.PICT_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PICT_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.PICT_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PICT_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PICT_0.Location = New System.Drawing.Point(8, 8)
        Me.PICT_0.Name = "PICT_0"
        Me.PICT_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PICT_0.Size = New System.Drawing.Size(409, 297)
        Me.PICT_0.TabIndex = 3
        Me.PICT_0.TabStop = False
        '
        'TB_1
        '
        Me.TB_1.Controls.Add(Me.PICT_1)
        Me.TB_1.Location = New System.Drawing.Point(4, 22)
        Me.TB_1.Name = "TB_1"
        Me.TB_1.Size = New System.Drawing.Size(486, 338)
        Me.TB_1.TabIndex = 1
        Me.TB_1.Text = "Tab 1"
        '
        'PICT_1
        '
        Me.PICT_1.BackColor = System.Drawing.Color.White
        Me.PICT_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PICT_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PICT_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PICT_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PICT_1.Location = New System.Drawing.Point(8, 8)
        Me.PICT_1.Name = "PICT_1"
        Me.PICT_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PICT_1.Size = New System.Drawing.Size(409, 297)
        Me.PICT_1.TabIndex = 4
        Me.PICT_1.TabStop = False
        '
        'TB_2
        '
        Me.TB_2.Controls.Add(Me.PICT_2)
        Me.TB_2.Location = New System.Drawing.Point(4, 22)
        Me.TB_2.Name = "TB_2"
        Me.TB_2.Size = New System.Drawing.Size(486, 338)
        Me.TB_2.TabIndex = 2
        Me.TB_2.Text = "Tab 2"
        '
        'PICT_2
        '
        Me.PICT_2.BackColor = System.Drawing.Color.White
        Me.PICT_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PICT_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.PICT_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PICT_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PICT_2.Location = New System.Drawing.Point(8, 8)
        Me.PICT_2.Name = "PICT_2"
        Me.PICT_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PICT_2.Size = New System.Drawing.Size(409, 297)
        Me.PICT_2.TabIndex = 5
        Me.PICT_2.TabStop = False
        '
        'TB_3
        '
        Me.TB_3.Controls.Add(Me.PICT_3)
        Me.TB_3.Location = New System.Drawing.Point(4, 22)
        Me.TB_3.Name = "TB_3"
        Me.TB_3.Size = New System.Drawing.Size(486, 338)
        Me.TB_3.TabIndex = 3
        Me.TB_3.Text = "Tab 3"
        '
        'PICT_3
        '
        Me.PICT_3.BackColor = System.Drawing.Color.White
        Me.PICT_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PICT_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.PICT_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PICT_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PICT_3.Location = New System.Drawing.Point(8, 8)
        Me.PICT_3.Name = "PICT_3"
        Me.PICT_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PICT_3.Size = New System.Drawing.Size(409, 297)
        Me.PICT_3.TabIndex = 6
        Me.PICT_3.TabStop = False
        '
        'TB_4
        '
        Me.TB_4.Controls.Add(Me.PICT_4)
        Me.TB_4.Location = New System.Drawing.Point(4, 22)
        Me.TB_4.Name = "TB_4"
        Me.TB_4.Size = New System.Drawing.Size(486, 338)
        Me.TB_4.TabIndex = 4
        Me.TB_4.Text = "Tab 4"
        '
        'PICT_4
        '
        Me.PICT_4.BackColor = System.Drawing.Color.White
        Me.PICT_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PICT_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.PICT_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PICT_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PICT_4.Location = New System.Drawing.Point(8, 8)
        Me.PICT_4.Name = "PICT_4"
        Me.PICT_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PICT_4.Size = New System.Drawing.Size(409, 297)
        Me.PICT_4.TabIndex = 7
        Me.PICT_4.TabStop = False
        '
        'View_Profile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(512, 459)
        Me.ControlBox = False
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Controls.Add(Me.TB)
        Me.Controls.Add(Me._IMG_8)
        Me.Controls.Add(Me._IMG_7)
        Me.Controls.Add(Me._IMG_6)
        Me.Controls.Add(Me._IMG_5)
        Me.Controls.Add(Me.IMG_COPY)
        Me.Controls.Add(Me.IMG_MAX)
        Me.Controls.Add(Me.IMG_MIN)
        Me.Controls.Add(Me.IMG_PRINT)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Location = New System.Drawing.Point(102, 59)
        Me.MaximizeBox = False
        Me.Name = "View_Profile"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Calculation Results..."
        CType(Me._IMG_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._IMG_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._IMG_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._IMG_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_COPY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_MAX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_MIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_PRINT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TB.ResumeLayout(False)
        Me.TB_COMBO.ResumeLayout(False)
        CType(Me.PICT_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TB_1.ResumeLayout(False)
        CType(Me.PICT_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TB_2.ResumeLayout(False)
        CType(Me.PICT_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TB_3.ResumeLayout(False)
        CType(Me.PICT_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TB_4.ResumeLayout(False)
        CType(Me.PICT_4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents IMG_MIN As System.Windows.Forms.PictureBox
    Public WithEvents TB_4 As System.Windows.Forms.TabPage
    Public WithEvents PICT_4 As System.Windows.Forms.PictureBox
    Public WithEvents TB_3 As System.Windows.Forms.TabPage
    Public WithEvents PICT_3 As System.Windows.Forms.PictureBox
    Public WithEvents TB_2 As System.Windows.Forms.TabPage
    Public WithEvents PICT_2 As System.Windows.Forms.PictureBox
    Public WithEvents TB_1 As System.Windows.Forms.TabPage
    Public WithEvents PICT_1 As System.Windows.Forms.PictureBox
    Public WithEvents TB_COMBO As System.Windows.Forms.TabPage
    Public WithEvents PICT_0 As System.Windows.Forms.PictureBox
    Public WithEvents TB As System.Windows.Forms.TabControl
End Class

Partial Class ViewProp
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ViewProp))
		Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Me.TT = New System.Windows.Forms.ToolTip(Me.components)
		Me.CMD_CLOSE = New System.Windows.Forms.Button
		Me.IMG_EXPORT = New System.Windows.Forms.PictureBox
		Me.IMG_EXTRACT = New System.Windows.Forms.PictureBox
		Me.IMG_LOCK = New System.Windows.Forms.PictureBox
		Me.IMG_HELP = New System.Windows.Forms.PictureBox
		Me.IMG_PASTE = New System.Windows.Forms.PictureBox
		Me.IMG_COPY = New System.Windows.Forms.PictureBox
		Me.IMG_SPEC = New System.Windows.Forms.PictureBox
		Me.IMG_CURRENT = New System.Windows.Forms.PictureBox
		Me.IMG_MERGE = New System.Windows.Forms.PictureBox
		Me.IMG_MOVE = New System.Windows.Forms.PictureBox
		Me.IMG_SETCOLS = New System.Windows.Forms.PictureBox
		Me.IMG_SETDEFW = New System.Windows.Forms.PictureBox
		Me.IMG_DEL = New System.Windows.Forms.PictureBox
		Me.IMG_INSERT = New System.Windows.Forms.PictureBox
		Me.IMG_ADD = New System.Windows.Forms.PictureBox
		Me.IMG_SAVE = New System.Windows.Forms.PictureBox
		Me.IMG_OPEN = New System.Windows.Forms.PictureBox
		Me.IMG_MAX = New System.Windows.Forms.PictureBox
		Me.IMG_MIN = New System.Windows.Forms.PictureBox
		Me.IMG_PRINT = New System.Windows.Forms.PictureBox
		Me.IMG_FIND = New System.Windows.Forms.PictureBox
		Me.IMG_UNLOCK = New System.Windows.Forms.PictureBox
		Me.DAT_PROP = New System.Windows.Forms.TextBox
		Me.LST_PROP = New System.Windows.Forms.ComboBox
		Me.FRM_PROP = New System.Windows.Forms.GroupBox
		Me.GRD_PROP = New System.Windows.Forms.DataGridView
		CType(Me.IMG_EXPORT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_EXTRACT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_LOCK, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_HELP, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_PASTE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_COPY, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_SPEC, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_CURRENT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_MERGE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_MOVE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_SETCOLS, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_SETDEFW, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_DEL, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_INSERT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_ADD, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_SAVE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_OPEN, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_MAX, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_MIN, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_PRINT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_FIND, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_UNLOCK, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.FRM_PROP.SuspendLayout()
		CType(Me.GRD_PROP, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'CMD_CLOSE
		'
		Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLOSE.Location = New System.Drawing.Point(8, 260)
		Me.CMD_CLOSE.Name = "CMD_CLOSE"
		Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLOSE.Size = New System.Drawing.Size(101, 25)
		Me.CMD_CLOSE.TabIndex = 1
		Me.CMD_CLOSE.Text = "&Close"
		Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit")
		Me.CMD_CLOSE.UseVisualStyleBackColor = False
		'
		'IMG_EXPORT
		'
		Me.IMG_EXPORT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.IMG_EXPORT.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_EXPORT.Image = CType(resources.GetObject("IMG_EXPORT.Image"), System.Drawing.Image)
		Me.IMG_EXPORT.Location = New System.Drawing.Point(728, 4)
		Me.IMG_EXPORT.Name = "IMG_EXPORT"
		Me.IMG_EXPORT.Size = New System.Drawing.Size(34, 33)
		Me.IMG_EXPORT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.IMG_EXPORT.TabIndex = 8
		Me.IMG_EXPORT.TabStop = False
		Me.TT.SetToolTip(Me.IMG_EXPORT, "Click To Save Records To A New Property Table")
		Me.IMG_EXPORT.Visible = False
		'
		'IMG_EXTRACT
		'
		Me.IMG_EXTRACT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.IMG_EXTRACT.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_EXTRACT.Image = CType(resources.GetObject("IMG_EXTRACT.Image"), System.Drawing.Image)
		Me.IMG_EXTRACT.Location = New System.Drawing.Point(696, 4)
		Me.IMG_EXTRACT.Name = "IMG_EXTRACT"
		Me.IMG_EXTRACT.Size = New System.Drawing.Size(34, 33)
		Me.IMG_EXTRACT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.IMG_EXTRACT.TabIndex = 9
		Me.IMG_EXTRACT.TabStop = False
		Me.TT.SetToolTip(Me.IMG_EXTRACT, "Click To Save Records To A New Property Table")
		Me.IMG_EXTRACT.Visible = False
		'
		'IMG_LOCK
		'
		Me.IMG_LOCK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.IMG_LOCK.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_LOCK.Image = CType(resources.GetObject("IMG_LOCK.Image"), System.Drawing.Image)
		Me.IMG_LOCK.Location = New System.Drawing.Point(628, 4)
		Me.IMG_LOCK.Name = "IMG_LOCK"
		Me.IMG_LOCK.Size = New System.Drawing.Size(33, 33)
		Me.IMG_LOCK.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.IMG_LOCK.TabIndex = 10
		Me.IMG_LOCK.TabStop = False
		Me.TT.SetToolTip(Me.IMG_LOCK, "Click To Unlock The Property Table For Editing")
		'
		'IMG_HELP
		'
		Me.IMG_HELP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.IMG_HELP.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_HELP.Image = CType(resources.GetObject("IMG_HELP.Image"), System.Drawing.Image)
		Me.IMG_HELP.Location = New System.Drawing.Point(8, 4)
		Me.IMG_HELP.Name = "IMG_HELP"
		Me.IMG_HELP.Size = New System.Drawing.Size(33, 33)
		Me.IMG_HELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.IMG_HELP.TabIndex = 11
		Me.IMG_HELP.TabStop = False
		Me.TT.SetToolTip(Me.IMG_HELP, "Click To View Help Information For This Screen")
		'
		'IMG_PASTE
		'
		Me.IMG_PASTE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.IMG_PASTE.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_PASTE.Image = CType(resources.GetObject("IMG_PASTE.Image"), System.Drawing.Image)
		Me.IMG_PASTE.Location = New System.Drawing.Point(592, 4)
		Me.IMG_PASTE.Name = "IMG_PASTE"
		Me.IMG_PASTE.Size = New System.Drawing.Size(33, 33)
		Me.IMG_PASTE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.IMG_PASTE.TabIndex = 12
		Me.IMG_PASTE.TabStop = False
		Me.TT.SetToolTip(Me.IMG_PASTE, "Click To Insert Table Contents From The Clipboard")
		'
		'IMG_COPY
		'
		Me.IMG_COPY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.IMG_COPY.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_COPY.Image = CType(resources.GetObject("IMG_COPY.Image"), System.Drawing.Image)
		Me.IMG_COPY.Location = New System.Drawing.Point(560, 4)
		Me.IMG_COPY.Name = "IMG_COPY"
		Me.IMG_COPY.Size = New System.Drawing.Size(33, 33)
		Me.IMG_COPY.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.IMG_COPY.TabIndex = 13
		Me.IMG_COPY.TabStop = False
		Me.TT.SetToolTip(Me.IMG_COPY, "Click To Copy Table Contents To The Clipboard")
		'
		'IMG_SPEC
		'
		Me.IMG_SPEC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.IMG_SPEC.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_SPEC.Image = CType(resources.GetObject("IMG_SPEC.Image"), System.Drawing.Image)
		Me.IMG_SPEC.Location = New System.Drawing.Point(524, 4)
		Me.IMG_SPEC.Name = "IMG_SPEC"
		Me.IMG_SPEC.Size = New System.Drawing.Size(33, 33)
		Me.IMG_SPEC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.IMG_SPEC.TabIndex = 14
		Me.IMG_SPEC.TabStop = False
		Me.TT.SetToolTip(Me.IMG_SPEC, "Click To View Specifications")
		'
		'IMG_CURRENT
		'
		Me.IMG_CURRENT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.IMG_CURRENT.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_CURRENT.Image = CType(resources.GetObject("IMG_CURRENT.Image"), System.Drawing.Image)
		Me.IMG_CURRENT.Location = New System.Drawing.Point(488, 4)
		Me.IMG_CURRENT.Name = "IMG_CURRENT"
		Me.IMG_CURRENT.Size = New System.Drawing.Size(34, 33)
		Me.IMG_CURRENT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.IMG_CURRENT.TabIndex = 17
		Me.IMG_CURRENT.TabStop = False
		Me.TT.SetToolTip(Me.IMG_CURRENT, "Click To Set As Current Property Table")
		'
		'IMG_MERGE
		'
		Me.IMG_MERGE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.IMG_MERGE.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_MERGE.Image = CType(resources.GetObject("IMG_MERGE.Image"), System.Drawing.Image)
		Me.IMG_MERGE.Location = New System.Drawing.Point(452, 4)
		Me.IMG_MERGE.Name = "IMG_MERGE"
		Me.IMG_MERGE.Size = New System.Drawing.Size(34, 33)
		Me.IMG_MERGE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.IMG_MERGE.TabIndex = 18
		Me.IMG_MERGE.TabStop = False
		Me.TT.SetToolTip(Me.IMG_MERGE, "Click To Merge In Another Property Table")
		'
		'IMG_MOVE
		'
		Me.IMG_MOVE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.IMG_MOVE.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_MOVE.Image = CType(resources.GetObject("IMG_MOVE.Image"), System.Drawing.Image)
		Me.IMG_MOVE.Location = New System.Drawing.Point(416, 4)
		Me.IMG_MOVE.Name = "IMG_MOVE"
		Me.IMG_MOVE.Size = New System.Drawing.Size(34, 33)
		Me.IMG_MOVE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.IMG_MOVE.TabIndex = 19
		Me.IMG_MOVE.TabStop = False
		Me.TT.SetToolTip(Me.IMG_MOVE, "Click To Move The Current Record To A New Location")
		'
		'IMG_SETCOLS
		'
		Me.IMG_SETCOLS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.IMG_SETCOLS.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_SETCOLS.Image = CType(resources.GetObject("IMG_SETCOLS.Image"), System.Drawing.Image)
		Me.IMG_SETCOLS.Location = New System.Drawing.Point(148, 4)
		Me.IMG_SETCOLS.Name = "IMG_SETCOLS"
		Me.IMG_SETCOLS.Size = New System.Drawing.Size(33, 33)
		Me.IMG_SETCOLS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.IMG_SETCOLS.TabIndex = 20
		Me.IMG_SETCOLS.TabStop = False
		Me.TT.SetToolTip(Me.IMG_SETCOLS, "Click To Select Which Columns To Display")
		'
		'IMG_SETDEFW
		'
		Me.IMG_SETDEFW.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.IMG_SETDEFW.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_SETDEFW.Image = CType(resources.GetObject("IMG_SETDEFW.Image"), System.Drawing.Image)
		Me.IMG_SETDEFW.Location = New System.Drawing.Point(180, 4)
		Me.IMG_SETDEFW.Name = "IMG_SETDEFW"
		Me.IMG_SETDEFW.Size = New System.Drawing.Size(33, 33)
		Me.IMG_SETDEFW.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.IMG_SETDEFW.TabIndex = 21
		Me.IMG_SETDEFW.TabStop = False
		Me.TT.SetToolTip(Me.IMG_SETDEFW, "Click To Display All Columns")
		'
		'IMG_DEL
		'
		Me.IMG_DEL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.IMG_DEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_DEL.Image = CType(resources.GetObject("IMG_DEL.Image"), System.Drawing.Image)
		Me.IMG_DEL.Location = New System.Drawing.Point(380, 4)
		Me.IMG_DEL.Name = "IMG_DEL"
		Me.IMG_DEL.Size = New System.Drawing.Size(34, 33)
		Me.IMG_DEL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.IMG_DEL.TabIndex = 23
		Me.IMG_DEL.TabStop = False
		Me.TT.SetToolTip(Me.IMG_DEL, "Click To Delete The Current Record")
		'
		'IMG_INSERT
		'
		Me.IMG_INSERT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.IMG_INSERT.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_INSERT.Image = CType(resources.GetObject("IMG_INSERT.Image"), System.Drawing.Image)
		Me.IMG_INSERT.Location = New System.Drawing.Point(348, 4)
		Me.IMG_INSERT.Name = "IMG_INSERT"
		Me.IMG_INSERT.Size = New System.Drawing.Size(34, 33)
		Me.IMG_INSERT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.IMG_INSERT.TabIndex = 24
		Me.IMG_INSERT.TabStop = False
		Me.TT.SetToolTip(Me.IMG_INSERT, "Click To Insert A Record Before The Current Record")
		'
		'IMG_ADD
		'
		Me.IMG_ADD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.IMG_ADD.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_ADD.Image = CType(resources.GetObject("IMG_ADD.Image"), System.Drawing.Image)
		Me.IMG_ADD.Location = New System.Drawing.Point(316, 4)
		Me.IMG_ADD.Name = "IMG_ADD"
		Me.IMG_ADD.Size = New System.Drawing.Size(34, 33)
		Me.IMG_ADD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.IMG_ADD.TabIndex = 25
		Me.IMG_ADD.TabStop = False
		Me.TT.SetToolTip(Me.IMG_ADD, "Click To Add A New Record To The End Of The Table")
		'
		'IMG_SAVE
		'
		Me.IMG_SAVE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.IMG_SAVE.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_SAVE.Image = CType(resources.GetObject("IMG_SAVE.Image"), System.Drawing.Image)
		Me.IMG_SAVE.Location = New System.Drawing.Point(280, 4)
		Me.IMG_SAVE.Name = "IMG_SAVE"
		Me.IMG_SAVE.Size = New System.Drawing.Size(34, 33)
		Me.IMG_SAVE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.IMG_SAVE.TabIndex = 27
		Me.IMG_SAVE.TabStop = False
		Me.TT.SetToolTip(Me.IMG_SAVE, "Click To Save The Current Property Table")
		'
		'IMG_OPEN
		'
		Me.IMG_OPEN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.IMG_OPEN.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_OPEN.Image = CType(resources.GetObject("IMG_OPEN.Image"), System.Drawing.Image)
		Me.IMG_OPEN.Location = New System.Drawing.Point(248, 4)
		Me.IMG_OPEN.Name = "IMG_OPEN"
		Me.IMG_OPEN.Size = New System.Drawing.Size(34, 33)
		Me.IMG_OPEN.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.IMG_OPEN.TabIndex = 28
		Me.IMG_OPEN.TabStop = False
		Me.TT.SetToolTip(Me.IMG_OPEN, "Click To Open A Saved Property Table")
		'
		'IMG_MAX
		'
		Me.IMG_MAX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.IMG_MAX.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_MAX.Image = CType(resources.GetObject("IMG_MAX.Image"), System.Drawing.Image)
		Me.IMG_MAX.Location = New System.Drawing.Point(44, 4)
		Me.IMG_MAX.Name = "IMG_MAX"
		Me.IMG_MAX.Size = New System.Drawing.Size(33, 33)
		Me.IMG_MAX.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.IMG_MAX.TabIndex = 29
		Me.IMG_MAX.TabStop = False
		Me.TT.SetToolTip(Me.IMG_MAX, "Click To Maximize Screen Size")
		'
		'IMG_MIN
		'
		Me.IMG_MIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.IMG_MIN.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_MIN.Image = CType(resources.GetObject("IMG_MIN.Image"), System.Drawing.Image)
		Me.IMG_MIN.Location = New System.Drawing.Point(76, 4)
		Me.IMG_MIN.Name = "IMG_MIN"
		Me.IMG_MIN.Size = New System.Drawing.Size(33, 33)
		Me.IMG_MIN.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.IMG_MIN.TabIndex = 30
		Me.IMG_MIN.TabStop = False
		Me.TT.SetToolTip(Me.IMG_MIN, "Click To Reset Screen Size")
		'
		'IMG_PRINT
		'
		Me.IMG_PRINT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.IMG_PRINT.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_PRINT.Image = CType(resources.GetObject("IMG_PRINT.Image"), System.Drawing.Image)
		Me.IMG_PRINT.Location = New System.Drawing.Point(212, 4)
		Me.IMG_PRINT.Name = "IMG_PRINT"
		Me.IMG_PRINT.Size = New System.Drawing.Size(34, 33)
		Me.IMG_PRINT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.IMG_PRINT.TabIndex = 31
		Me.IMG_PRINT.TabStop = False
		Me.TT.SetToolTip(Me.IMG_PRINT, "Click To Print")
		'
		'IMG_FIND
		'
		Me.IMG_FIND.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.IMG_FIND.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_FIND.Image = CType(resources.GetObject("IMG_FIND.Image"), System.Drawing.Image)
		Me.IMG_FIND.Location = New System.Drawing.Point(112, 4)
		Me.IMG_FIND.Name = "IMG_FIND"
		Me.IMG_FIND.Size = New System.Drawing.Size(33, 33)
		Me.IMG_FIND.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.IMG_FIND.TabIndex = 32
		Me.IMG_FIND.TabStop = False
		Me.TT.SetToolTip(Me.IMG_FIND, "Click To Find A Record By Size/Type Code")
		'
		'IMG_UNLOCK
		'
		Me.IMG_UNLOCK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.IMG_UNLOCK.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_UNLOCK.Image = CType(resources.GetObject("IMG_UNLOCK.Image"), System.Drawing.Image)
		Me.IMG_UNLOCK.Location = New System.Drawing.Point(628, 4)
		Me.IMG_UNLOCK.Name = "IMG_UNLOCK"
		Me.IMG_UNLOCK.Size = New System.Drawing.Size(33, 33)
		Me.IMG_UNLOCK.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.IMG_UNLOCK.TabIndex = 33
		Me.IMG_UNLOCK.TabStop = False
		Me.TT.SetToolTip(Me.IMG_UNLOCK, "Click To Lock The Property Table For Editing")
		Me.IMG_UNLOCK.Visible = False
		'
		'DAT_PROP
		'
		Me.DAT_PROP.AcceptsReturn = True
		Me.DAT_PROP.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_PROP.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_PROP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_PROP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_PROP.Location = New System.Drawing.Point(36, 74)
		Me.DAT_PROP.MaxLength = 0
		Me.DAT_PROP.Name = "DAT_PROP"
		Me.DAT_PROP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_PROP.Size = New System.Drawing.Size(85, 20)
		Me.DAT_PROP.TabIndex = 0
		Me.DAT_PROP.TabStop = False
		Me.DAT_PROP.Text = "Text1"
		Me.TT.SetToolTip(Me.DAT_PROP, "Type A Value")
		Me.DAT_PROP.Visible = False
		'
		'LST_PROP
		'
		Me.LST_PROP.BackColor = System.Drawing.SystemColors.Window
		Me.LST_PROP.Cursor = System.Windows.Forms.Cursors.Default
		Me.LST_PROP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.LST_PROP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LST_PROP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LST_PROP.Location = New System.Drawing.Point(36, 102)
		Me.LST_PROP.Name = "LST_PROP"
		Me.LST_PROP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LST_PROP.Size = New System.Drawing.Size(85, 22)
		Me.LST_PROP.TabIndex = 1
		Me.LST_PROP.TabStop = False
		Me.TT.SetToolTip(Me.LST_PROP, "Select An Item From The List")
		Me.LST_PROP.Visible = False
		'
		'FRM_PROP
		'
		Me.FRM_PROP.Controls.Add(Me.LST_PROP)
		Me.FRM_PROP.Controls.Add(Me.DAT_PROP)
		Me.FRM_PROP.Controls.Add(Me.GRD_PROP)
		Me.FRM_PROP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_PROP.Location = New System.Drawing.Point(8, 44)
		Me.FRM_PROP.Name = "FRM_PROP"
		Me.FRM_PROP.Padding = New System.Windows.Forms.Padding(8, 3, 8, 8)
		Me.FRM_PROP.Size = New System.Drawing.Size(619, 210)
		Me.FRM_PROP.TabIndex = 0
		Me.FRM_PROP.TabStop = False
		Me.FRM_PROP.Text = "Property Table Data..."
		'
		'GRD_PROP
		'
		Me.GRD_PROP.AllowUserToAddRows = False
		Me.GRD_PROP.AllowUserToDeleteRows = False
		Me.GRD_PROP.AllowUserToResizeRows = False
		Me.GRD_PROP.BackgroundColor = System.Drawing.SystemColors.Window
		Me.GRD_PROP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.GRD_PROP.ColumnHeadersHeight = 22
		Me.GRD_PROP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
		Me.GRD_PROP.Dock = System.Windows.Forms.DockStyle.Fill
		Me.GRD_PROP.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
		Me.GRD_PROP.Location = New System.Drawing.Point(8, 16)
		Me.GRD_PROP.MultiSelect = False
		Me.GRD_PROP.Name = "GRD_PROP"
		DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
		DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
		DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
		Me.GRD_PROP.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
		Me.GRD_PROP.RowHeadersVisible = False
		Me.GRD_PROP.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
		Me.GRD_PROP.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.GRD_PROP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
		Me.GRD_PROP.Size = New System.Drawing.Size(603, 186)
		Me.GRD_PROP.StandardTab = True
		Me.GRD_PROP.TabIndex = 2
		'
		'ViewProp
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(932, 289)
		Me.Controls.Add(Me.FRM_PROP)
		Me.Controls.Add(Me.CMD_CLOSE)
		Me.Controls.Add(Me.IMG_EXPORT)
		Me.Controls.Add(Me.IMG_EXTRACT)
		Me.Controls.Add(Me.IMG_LOCK)
		Me.Controls.Add(Me.IMG_HELP)
		Me.Controls.Add(Me.IMG_PASTE)
		Me.Controls.Add(Me.IMG_COPY)
		Me.Controls.Add(Me.IMG_SPEC)
		Me.Controls.Add(Me.IMG_CURRENT)
		Me.Controls.Add(Me.IMG_MERGE)
		Me.Controls.Add(Me.IMG_MOVE)
		Me.Controls.Add(Me.IMG_SETCOLS)
		Me.Controls.Add(Me.IMG_SETDEFW)
		Me.Controls.Add(Me.IMG_DEL)
		Me.Controls.Add(Me.IMG_INSERT)
		Me.Controls.Add(Me.IMG_ADD)
		Me.Controls.Add(Me.IMG_SAVE)
		Me.Controls.Add(Me.IMG_OPEN)
		Me.Controls.Add(Me.IMG_MAX)
		Me.Controls.Add(Me.IMG_MIN)
		Me.Controls.Add(Me.IMG_PRINT)
		Me.Controls.Add(Me.IMG_FIND)
		Me.Controls.Add(Me.IMG_UNLOCK)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(8, 110)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "ViewProp"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tag = ""
		Me.Text = "Property Table Editor..."
		CType(Me.IMG_EXPORT, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.IMG_EXTRACT, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.IMG_LOCK, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.IMG_HELP, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.IMG_PASTE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.IMG_COPY, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.IMG_SPEC, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.IMG_CURRENT, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.IMG_MERGE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.IMG_MOVE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.IMG_SETCOLS, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.IMG_SETDEFW, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.IMG_DEL, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.IMG_INSERT, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.IMG_ADD, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.IMG_SAVE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.IMG_OPEN, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.IMG_MAX, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.IMG_MIN, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.IMG_PRINT, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.IMG_FIND, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.IMG_UNLOCK, System.ComponentModel.ISupportInitialize).EndInit()
		Me.FRM_PROP.ResumeLayout(False)
		Me.FRM_PROP.PerformLayout()
		CType(Me.GRD_PROP, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub

End Class

Option Strict Off
Option Explicit On

''' <summary>
''' The never-shown form that holds the shared common dialogs, reached through its default
''' instance: CMNDOpen is the open-file dialog AppAdd and Get_DWG_File set up and show, FontBox the
''' font dialog SetPrint shows, and TLBL the self-sizing label Get_Text_Width measures text with.
''' </summary>
Friend Class CMND
	Inherits System.Windows.Forms.Form

	Public WithEvents CMNDOpen As System.Windows.Forms.OpenFileDialog
	Public WithEvents FontBox As System.Windows.Forms.FontDialog
	Public WithEvents TLBL As System.Windows.Forms.Label

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

	Private Sub InitializeComponent()
		Me.CMNDOpen = New System.Windows.Forms.OpenFileDialog()
		Me.FontBox = New System.Windows.Forms.FontDialog()
		Me.TLBL = New System.Windows.Forms.Label()
		Me.SuspendLayout()
		'
		'TLBL
		'
		Me.TLBL.AutoSize = True
		Me.TLBL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TLBL.Location = New System.Drawing.Point(0, 0)
		Me.TLBL.Name = "TLBL"
		'
		'CMND
		'
		Me.Controls.Add(Me.TLBL)
		Me.Name = "CMND"
		Me.ShowInTaskbar = False
		Me.Text = "CMND"
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
End Class

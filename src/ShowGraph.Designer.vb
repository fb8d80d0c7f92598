<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShowGraph
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ShowGraph))
        Me.FRM_GRF = New System.Windows.Forms.GroupBox()
        Me.CHART_GRAPH = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_SAVE = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_CLIPBOARD = New System.Windows.Forms.ToolStripMenuItem()
        Me.FRM_GRF.SuspendLayout()
        CType(Me.CHART_GRAPH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CON_MEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'FRM_GRF
        '
        Me.FRM_GRF.Controls.Add(Me.CHART_GRAPH)
        Me.FRM_GRF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_GRF.Location = New System.Drawing.Point(8, 4)
        Me.FRM_GRF.Name = "FRM_GRF"
        Me.FRM_GRF.Padding = New System.Windows.Forms.Padding(8, 3, 8, 8)
        Me.FRM_GRF.Size = New System.Drawing.Size(695, 373)
        Me.FRM_GRF.TabIndex = 0
        Me.FRM_GRF.TabStop = False
        '
        'CHART_GRAPH
        '
        ChartArea1.Name = "ChartArea1"
        Me.CHART_GRAPH.ChartAreas.Add(ChartArea1)
        Legend1.Name = "Legend1"
        Me.CHART_GRAPH.Legends.Add(Legend1)
        Me.CHART_GRAPH.Location = New System.Drawing.Point(8, 16)
        Me.CHART_GRAPH.Name = "CHART_GRAPH"
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Series1.YValuesPerPoint = 6
        Me.CHART_GRAPH.Series.Add(Series1)
        Me.CHART_GRAPH.Size = New System.Drawing.Size(673, 338)
        Me.CHART_GRAPH.TabIndex = 1
        Me.CHART_GRAPH.TabStop = False
        Me.CHART_GRAPH.Text = "Chart1"
        '
        'CMD_CLOSE
        '
        Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLOSE.Location = New System.Drawing.Point(246, 384)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(115, 25)
        Me.CMD_CLOSE.TabIndex = 2
        Me.CMD_CLOSE.Text = "&Close"
        Me.CMD_CLOSE.UseVisualStyleBackColor = False
        '
        'CMD_PRINT
        '
        Me.CMD_PRINT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PRINT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PRINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PRINT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PRINT.Location = New System.Drawing.Point(8, 384)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(115, 25)
        Me.CMD_PRINT.TabIndex = 0
        Me.CMD_PRINT.Text = "&Print"
        Me.CMD_PRINT.UseVisualStyleBackColor = False
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(127, 384)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(115, 25)
        Me.CMD_HELP.TabIndex = 1
        Me.CMD_HELP.Text = "&Help"
        Me.CMD_HELP.UseVisualStyleBackColor = False
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(365, 384)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 3
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'CON_MEN
        '
        Me.CON_MEN.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_SAVE, Me.MENU_CLIPBOARD})
        Me.CON_MEN.Name = "CON_MEN"
        Me.CON_MEN.Size = New System.Drawing.Size(230, 48)
        '
        'MENU_SAVE
        '
        Me.MENU_SAVE.Name = "MENU_SAVE"
        Me.MENU_SAVE.Size = New System.Drawing.Size(229, 22)
        Me.MENU_SAVE.Text = "Save Graph To A File"
        '
        'MENU_CLIPBOARD
        '
        Me.MENU_CLIPBOARD.Name = "MENU_CLIPBOARD"
        Me.MENU_CLIPBOARD.Size = New System.Drawing.Size(229, 22)
        Me.MENU_CLIPBOARD.Text = "Copy Graph To The Clipboard"
        '
        'ShowGraph
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(714, 433)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_PRINT)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Controls.Add(Me.FRM_GRF)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ShowGraph"
        Me.Text = "Show_Graph"
        Me.FRM_GRF.ResumeLayout(False)
        CType(Me.CHART_GRAPH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FRM_GRF As System.Windows.Forms.GroupBox
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
    Public WithEvents CMD_PRINT As System.Windows.Forms.Button
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_SAVE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MENU_CLIPBOARD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CHART_GRAPH As System.Windows.Forms.DataVisualization.Charting.Chart
End Class

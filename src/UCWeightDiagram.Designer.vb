<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UCWeightDiagram
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.LabTitel = New System.Windows.Forms.Label()
        Me.LabYear = New System.Windows.Forms.Label()
        Me.CbYear = New System.Windows.Forms.ComboBox()
        Me.LabMonth = New System.Windows.Forms.Label()
        Me.CbMonth = New System.Windows.Forms.ComboBox()
        Me.ChtWeight = New System.Windows.Forms.DataVisualization.Charting.Chart()
        CType(Me.ChtWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabTitel
        '
        Me.LabTitel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabTitel.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabTitel.Location = New System.Drawing.Point(0, 0)
        Me.LabTitel.Name = "LabTitel"
        Me.LabTitel.Size = New System.Drawing.Size(500, 26)
        Me.LabTitel.TabIndex = 0
        Me.LabTitel.Text = "LabTitel"
        Me.LabTitel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabYear
        '
        Me.LabYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabYear.AutoSize = True
        Me.LabYear.Location = New System.Drawing.Point(370, 36)
        Me.LabYear.Margin = New System.Windows.Forms.Padding(5, 10, 3, 0)
        Me.LabYear.Name = "LabYear"
        Me.LabYear.Size = New System.Drawing.Size(70, 20)
        Me.LabYear.TabIndex = 3
        Me.LabYear.Text = "LabYear"
        '
        'CbYear
        '
        Me.CbYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbYear.FormattingEnabled = True
        Me.CbYear.Location = New System.Drawing.Point(420, 33)
        Me.CbYear.Name = "CbYear"
        Me.CbYear.Size = New System.Drawing.Size(75, 28)
        Me.CbYear.TabIndex = 4
        '
        'LabMonth
        '
        Me.LabMonth.AutoSize = True
        Me.LabMonth.Location = New System.Drawing.Point(5, 36)
        Me.LabMonth.Margin = New System.Windows.Forms.Padding(5, 10, 3, 0)
        Me.LabMonth.Name = "LabMonth"
        Me.LabMonth.Size = New System.Drawing.Size(81, 20)
        Me.LabMonth.TabIndex = 1
        Me.LabMonth.Text = "LabMonth"
        '
        'CbMonth
        '
        Me.CbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbMonth.FormattingEnabled = True
        Me.CbMonth.Location = New System.Drawing.Point(75, 33)
        Me.CbMonth.Name = "CbMonth"
        Me.CbMonth.Size = New System.Drawing.Size(125, 28)
        Me.CbMonth.TabIndex = 2
        '
        'ChtWeight
        '
        Me.ChtWeight.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ChartArea1.Name = "ChartArea1"
        Me.ChtWeight.ChartAreas.Add(ChartArea1)
        Legend1.Name = "Legend1"
        Me.ChtWeight.Legends.Add(Legend1)
        Me.ChtWeight.Location = New System.Drawing.Point(5, 67)
        Me.ChtWeight.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.ChtWeight.Name = "ChtWeight"
        Series1.ChartArea = "ChartArea1"
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.ChtWeight.Series.Add(Series1)
        Me.ChtWeight.Size = New System.Drawing.Size(490, 330)
        Me.ChtWeight.TabIndex = 5
        Me.ChtWeight.Text = "Chart1"
        '
        'UCWeightDiagram
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.ChtWeight)
        Me.Controls.Add(Me.CbMonth)
        Me.Controls.Add(Me.LabMonth)
        Me.Controls.Add(Me.CbYear)
        Me.Controls.Add(Me.LabYear)
        Me.Controls.Add(Me.LabTitel)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "UCWeightDiagram"
        Me.Size = New System.Drawing.Size(500, 400)
        CType(Me.ChtWeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabTitel As System.Windows.Forms.Label
    Friend WithEvents LabYear As System.Windows.Forms.Label
    Friend WithEvents CbYear As System.Windows.Forms.ComboBox
    Friend WithEvents LabMonth As System.Windows.Forms.Label
    Friend WithEvents CbMonth As System.Windows.Forms.ComboBox
    Friend WithEvents ChtWeight As System.Windows.Forms.DataVisualization.Charting.Chart

End Class

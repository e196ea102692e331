<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.SStMain = New System.Windows.Forms.StatusStrip()
        Me.TsslDsSize = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TsslRecords = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TsslDietStart = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TsslStartWeight = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TsslMinWeight = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TsslSpacer = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TsslDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TsslTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TStMain = New System.Windows.Forms.ToolStrip()
        Me.TsbWeight = New System.Windows.Forms.ToolStripButton()
        Me.TsbDiagram = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TsbMoveFirst = New System.Windows.Forms.ToolStripButton()
        Me.TsbMoveBack = New System.Windows.Forms.ToolStripButton()
        Me.TsbMoveNext = New System.Windows.Forms.ToolStripButton()
        Me.TsbMoveLast = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TsbAddWeight = New System.Windows.Forms.ToolStripButton()
        Me.TsbEditWeight = New System.Windows.Forms.ToolStripButton()
        Me.TsbDelWeight = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TsbDonate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TsbExit = New System.Windows.Forms.ToolStripButton()
        Me.PanMain = New System.Windows.Forms.Panel()
        Me.TimeDate = New System.Windows.Forms.Timer(Me.components)
        Me.TimeUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.SStMain.SuspendLayout()
        Me.TStMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'SStMain
        '
        Me.SStMain.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SStMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsslDsSize, Me.TsslRecords, Me.TsslDietStart, Me.TsslStartWeight, Me.TsslMinWeight, Me.TsslSpacer, Me.TsslDate, Me.TsslTime})
        Me.SStMain.Location = New System.Drawing.Point(2, 432)
        Me.SStMain.Name = "SStMain"
        Me.SStMain.Size = New System.Drawing.Size(760, 29)
        Me.SStMain.TabIndex = 0
        Me.SStMain.Text = "StatusStrip1"
        '
        'TsslDsSize
        '
        Me.TsslDsSize.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.TsslDsSize.Image = My.Resources.Resources.database16
        Me.TsslDsSize.Name = "TsslDsSize"
        Me.TsslDsSize.Size = New System.Drawing.Size(96, 24)
        Me.TsslDsSize.Text = "TsslDsSize"
        Me.TsslDsSize.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'TsslRecords
        '
        Me.TsslRecords.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.TsslRecords.Image = My.Resources.Resources.records16
        Me.TsslRecords.Name = "TsslRecords"
        Me.TsslRecords.Size = New System.Drawing.Size(105, 24)
        Me.TsslRecords.Text = "TsslRecords"
        Me.TsslRecords.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'TsslDietStart
        '
        Me.TsslDietStart.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.TsslDietStart.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.TsslDietStart.Image = My.Resources.Resources.diet16
        Me.TsslDietStart.Name = "TsslDietStart"
        Me.TsslDietStart.Size = New System.Drawing.Size(111, 24)
        Me.TsslDietStart.Text = "TsslDietStart"
        Me.TsslDietStart.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'TsslStartWeight
        '
        Me.TsslStartWeight.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.TsslStartWeight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.TsslStartWeight.Image = My.Resources.Resources.weight16
        Me.TsslStartWeight.Name = "TsslStartWeight"
        Me.TsslStartWeight.Size = New System.Drawing.Size(130, 24)
        Me.TsslStartWeight.Text = "TsslStartWeight"
        Me.TsslStartWeight.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'TsslMinWeight
        '
        Me.TsslMinWeight.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.TsslMinWeight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.TsslMinWeight.Image = My.Resources.Resources.weight16
        Me.TsslMinWeight.Name = "TsslMinWeight"
        Me.TsslMinWeight.Size = New System.Drawing.Size(124, 24)
        Me.TsslMinWeight.Text = "TsslMinWeight"
        Me.TsslMinWeight.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'TsslSpacer
        '
        Me.TsslSpacer.AutoSize = False
        Me.TsslSpacer.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.TsslSpacer.Name = "TsslSpacer"
        Me.TsslSpacer.Size = New System.Drawing.Size(42, 24)
        Me.TsslSpacer.Spring = True
        '
        'TsslDate
        '
        Me.TsslDate.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.TsslDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.TsslDate.Name = "TsslDate"
        Me.TsslDate.Size = New System.Drawing.Size(68, 24)
        Me.TsslDate.Text = "TsslDate"
        '
        'TsslTime
        '
        Me.TsslTime.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.TsslTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.TsslTime.Name = "TsslTime"
        Me.TsslTime.Size = New System.Drawing.Size(69, 24)
        Me.TsslTime.Text = "TsslTime"
        '
        'TStMain
        '
        Me.TStMain.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.TStMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsbWeight, Me.TsbDiagram, Me.ToolStripSeparator1, Me.TsbMoveFirst, Me.TsbMoveBack, Me.TsbMoveNext, Me.TsbMoveLast, Me.ToolStripSeparator3, Me.TsbAddWeight, Me.TsbEditWeight, Me.TsbDelWeight, Me.ToolStripSeparator2, Me.TsbDonate, Me.ToolStripSeparator4, Me.TsbExit})
        Me.TStMain.Location = New System.Drawing.Point(2, 0)
        Me.TStMain.Name = "TStMain"
        Me.TStMain.Size = New System.Drawing.Size(760, 39)
        Me.TStMain.TabIndex = 1
        Me.TStMain.Text = "ToolStrip1"
        '
        'TsbWeight
        '
        Me.TsbWeight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbWeight.Image = My.Resources.Resources.weight32
        Me.TsbWeight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbWeight.Name = "TsbWeight"
        Me.TsbWeight.Size = New System.Drawing.Size(36, 36)
        Me.TsbWeight.Text = "ToolStripButton1"
        '
        'TsbDiagram
        '
        Me.TsbDiagram.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbDiagram.Image = My.Resources.Resources.diagram32
        Me.TsbDiagram.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbDiagram.Name = "TsbDiagram"
        Me.TsbDiagram.Size = New System.Drawing.Size(36, 36)
        Me.TsbDiagram.Text = "ToolStripButton1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
        '
        'TsbMoveFirst
        '
        Me.TsbMoveFirst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbMoveFirst.Image = My.Resources.Resources.movefirst32
        Me.TsbMoveFirst.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbMoveFirst.Name = "TsbMoveFirst"
        Me.TsbMoveFirst.Size = New System.Drawing.Size(36, 36)
        Me.TsbMoveFirst.Text = "ToolStripButton1"
        '
        'TsbMoveBack
        '
        Me.TsbMoveBack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbMoveBack.Image = My.Resources.Resources.moveprevious32
        Me.TsbMoveBack.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbMoveBack.Name = "TsbMoveBack"
        Me.TsbMoveBack.Size = New System.Drawing.Size(36, 36)
        Me.TsbMoveBack.Text = "ToolStripButton1"
        '
        'TsbMoveNext
        '
        Me.TsbMoveNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbMoveNext.Image = My.Resources.Resources.movenext32
        Me.TsbMoveNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbMoveNext.Name = "TsbMoveNext"
        Me.TsbMoveNext.Size = New System.Drawing.Size(36, 36)
        Me.TsbMoveNext.Text = "ToolStripButton1"
        '
        'TsbMoveLast
        '
        Me.TsbMoveLast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbMoveLast.Image = My.Resources.Resources.movelast32
        Me.TsbMoveLast.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbMoveLast.Name = "TsbMoveLast"
        Me.TsbMoveLast.Size = New System.Drawing.Size(36, 36)
        Me.TsbMoveLast.Text = "ToolStripButton1"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 39)
        '
        'TsbAddWeight
        '
        Me.TsbAddWeight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbAddWeight.Image = My.Resources.Resources.addweight32
        Me.TsbAddWeight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbAddWeight.Name = "TsbAddWeight"
        Me.TsbAddWeight.Size = New System.Drawing.Size(36, 36)
        Me.TsbAddWeight.Text = "ToolStripButton1"
        '
        'TsbEditWeight
        '
        Me.TsbEditWeight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbEditWeight.Image = My.Resources.Resources.editweight32
        Me.TsbEditWeight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbEditWeight.Name = "TsbEditWeight"
        Me.TsbEditWeight.Size = New System.Drawing.Size(36, 36)
        Me.TsbEditWeight.Text = "ToolStripButton1"
        '
        'TsbDelWeight
        '
        Me.TsbDelWeight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbDelWeight.Image = My.Resources.Resources.delweight32
        Me.TsbDelWeight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbDelWeight.Name = "TsbDelWeight"
        Me.TsbDelWeight.Size = New System.Drawing.Size(36, 36)
        Me.TsbDelWeight.Text = "ToolStripButton1"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 39)
        '
        'TsbDonate
        '
        Me.TsbDonate.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.TsbDonate.AutoSize = False
        Me.TsbDonate.BackColor = System.Drawing.Color.Transparent
        Me.TsbDonate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TsbDonate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbDonate.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TsbDonate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TsbDonate.Image = My.Resources.Resources.donate2
        Me.TsbDonate.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.TsbDonate.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TsbDonate.ImageTransparentColor = System.Drawing.Color.White
        Me.TsbDonate.Name = "TsbDonate"
        Me.TsbDonate.Size = New System.Drawing.Size(178, 36)
        Me.TsbDonate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 39)
        '
        'TsbExit
        '
        Me.TsbExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsbExit.Image = My.Resources.Resources.exit32
        Me.TsbExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbExit.Name = "TsbExit"
        Me.TsbExit.Size = New System.Drawing.Size(36, 36)
        Me.TsbExit.Text = "ToolStripButton1"
        '
        'PanMain
        '
        Me.PanMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanMain.Location = New System.Drawing.Point(2, 39)
        Me.PanMain.Name = "PanMain"
        Me.PanMain.Size = New System.Drawing.Size(760, 393)
        Me.PanMain.TabIndex = 2
        '
        'TimeDate
        '
        Me.TimeDate.Enabled = True
        Me.TimeDate.Interval = 1000
        '
        'TimeUpdate
        '
        Me.TimeUpdate.Enabled = True
        Me.TimeUpdate.Interval = 20000
        '
        'FrmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(764, 461)
        Me.Controls.Add(Me.PanMain)
        Me.Controls.Add(Me.SStMain)
        Me.Controls.Add(Me.TStMain)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FrmMain"
        Me.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "FrmMain"
        Me.SStMain.ResumeLayout(false)
        Me.SStMain.PerformLayout
        Me.TStMain.ResumeLayout(false)
        Me.TStMain.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents SStMain As StatusStrip
    Friend WithEvents TStMain As ToolStrip
    Friend WithEvents TsbWeight As ToolStripButton
    Friend WithEvents PanMain As Panel
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents TsbExit As ToolStripButton
    Friend WithEvents TsslDsSize As ToolStripStatusLabel
    Friend WithEvents TsbAddWeight As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents TsbEditWeight As ToolStripButton
    Friend WithEvents TsbDelWeight As ToolStripButton
    Friend WithEvents TsslRecords As ToolStripStatusLabel
    Friend WithEvents TsbMoveFirst As ToolStripButton
    Friend WithEvents TsbMoveLast As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents TsbDiagram As ToolStripButton
    Friend WithEvents TsslSpacer As ToolStripStatusLabel
    Friend WithEvents TsslDate As ToolStripStatusLabel
    Friend WithEvents TimeDate As Timer
    Friend WithEvents TsslTime As ToolStripStatusLabel
    Friend WithEvents TsbMoveBack As ToolStripButton
    Friend WithEvents TsbMoveNext As ToolStripButton
    Friend WithEvents TsbDonate As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents TsslDietStart As ToolStripStatusLabel
    Friend WithEvents TsslStartWeight As ToolStripStatusLabel
    Friend WithEvents TsslMinWeight As ToolStripStatusLabel
    Friend WithEvents TimeUpdate As Timer
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEditWeight
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LabDate = New System.Windows.Forms.Label()
        Me.DtpDate = New System.Windows.Forms.DateTimePicker()
        Me.ButCancel = New System.Windows.Forms.Button()
        Me.ButSaveClose = New System.Windows.Forms.Button()
        Me.ButSaveNew = New System.Windows.Forms.Button()
        Me.LabTime = New System.Windows.Forms.Label()
        Me.CbTime = New System.Windows.Forms.ComboBox()
        Me.LabWeightTransfer = New System.Windows.Forms.Label()
        Me.NudWeightTransfer = New System.Windows.Forms.NumericUpDown()
        Me.LabWeightCurrent = New System.Windows.Forms.Label()
        Me.NudWeightCurrent = New System.Windows.Forms.NumericUpDown()
        Me.TtEditWeight = New System.Windows.Forms.ToolTip(Me.components)
        Me.PbEditWeight = New System.Windows.Forms.PictureBox()
        Me.TotEditWeight = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.NudWeightTransfer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudWeightCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbEditWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabDate
        '
        Me.LabDate.AutoSize = True
        Me.LabDate.Location = New System.Drawing.Point(19, 19)
        Me.LabDate.Margin = New System.Windows.Forms.Padding(10, 10, 5, 10)
        Me.LabDate.Name = "LabDate"
        Me.LabDate.Size = New System.Drawing.Size(71, 20)
        Me.LabDate.TabIndex = 1
        Me.LabDate.Text = "LabDate"
        '
        'DtpDate
        '
        Me.DtpDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpDate.Location = New System.Drawing.Point(260, 14)
        Me.DtpDate.Name = "DtpDate"
        Me.DtpDate.Size = New System.Drawing.Size(125, 26)
        Me.DtpDate.TabIndex = 2
        '
        'ButCancel
        '
        Me.ButCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButCancel.Location = New System.Drawing.Point(325, 197)
        Me.ButCancel.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(150, 30)
        Me.ButCancel.TabIndex = 0
        Me.ButCancel.Text = "ButCancel"
        Me.ButCancel.UseVisualStyleBackColor = True
        '
        'ButSaveClose
        '
        Me.ButSaveClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButSaveClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButSaveClose.Location = New System.Drawing.Point(169, 197)
        Me.ButSaveClose.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.ButSaveClose.Name = "ButSaveClose"
        Me.ButSaveClose.Size = New System.Drawing.Size(150, 30)
        Me.ButSaveClose.TabIndex = 10
        Me.ButSaveClose.Text = "ButSaveClose"
        Me.ButSaveClose.UseVisualStyleBackColor = True
        '
        'ButSaveNew
        '
        Me.ButSaveNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButSaveNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButSaveNew.Location = New System.Drawing.Point(13, 197)
        Me.ButSaveNew.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.ButSaveNew.Name = "ButSaveNew"
        Me.ButSaveNew.Size = New System.Drawing.Size(150, 30)
        Me.ButSaveNew.TabIndex = 9
        Me.ButSaveNew.Text = "ButSaveNew"
        Me.ButSaveNew.UseVisualStyleBackColor = True
        '
        'LabTime
        '
        Me.LabTime.AutoSize = True
        Me.LabTime.Location = New System.Drawing.Point(19, 59)
        Me.LabTime.Margin = New System.Windows.Forms.Padding(10, 10, 5, 15)
        Me.LabTime.Name = "LabTime"
        Me.LabTime.Size = New System.Drawing.Size(70, 20)
        Me.LabTime.TabIndex = 3
        Me.LabTime.Text = "LabTime"
        '
        'CbTime
        '
        Me.CbTime.DropDownHeight = 250
        Me.CbTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbTime.FormattingEnabled = True
        Me.CbTime.IntegralHeight = False
        Me.CbTime.Location = New System.Drawing.Point(260, 56)
        Me.CbTime.Name = "CbTime"
        Me.CbTime.Size = New System.Drawing.Size(75, 28)
        Me.CbTime.TabIndex = 4
        '
        'LabWeightTransfer
        '
        Me.LabWeightTransfer.AutoSize = True
        Me.LabWeightTransfer.Location = New System.Drawing.Point(19, 109)
        Me.LabWeightTransfer.Margin = New System.Windows.Forms.Padding(10, 15, 5, 10)
        Me.LabWeightTransfer.Name = "LabWeightTransfer"
        Me.LabWeightTransfer.Size = New System.Drawing.Size(145, 20)
        Me.LabWeightTransfer.TabIndex = 5
        Me.LabWeightTransfer.Text = "LabWeightTransfer"
        '
        'NudWeightTransfer
        '
        Me.NudWeightTransfer.DecimalPlaces = 1
        Me.NudWeightTransfer.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NudWeightTransfer.Location = New System.Drawing.Point(260, 107)
        Me.NudWeightTransfer.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NudWeightTransfer.Minimum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.NudWeightTransfer.Name = "NudWeightTransfer"
        Me.NudWeightTransfer.Size = New System.Drawing.Size(75, 26)
        Me.NudWeightTransfer.TabIndex = 6
        Me.NudWeightTransfer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NudWeightTransfer.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'LabWeightCurrent
        '
        Me.LabWeightCurrent.AutoSize = True
        Me.LabWeightCurrent.Location = New System.Drawing.Point(19, 149)
        Me.LabWeightCurrent.Margin = New System.Windows.Forms.Padding(10, 10, 5, 10)
        Me.LabWeightCurrent.Name = "LabWeightCurrent"
        Me.LabWeightCurrent.Size = New System.Drawing.Size(139, 20)
        Me.LabWeightCurrent.TabIndex = 7
        Me.LabWeightCurrent.Text = "LabWeightCurrent"
        '
        'NudWeightCurrent
        '
        Me.NudWeightCurrent.DecimalPlaces = 1
        Me.NudWeightCurrent.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NudWeightCurrent.Location = New System.Drawing.Point(260, 147)
        Me.NudWeightCurrent.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NudWeightCurrent.Minimum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.NudWeightCurrent.Name = "NudWeightCurrent"
        Me.NudWeightCurrent.Size = New System.Drawing.Size(75, 26)
        Me.NudWeightCurrent.TabIndex = 8
        Me.NudWeightCurrent.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NudWeightCurrent.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'PbEditWeight
        '
        Me.PbEditWeight.Location = New System.Drawing.Point(370, 109)
        Me.PbEditWeight.Name = "PbEditWeight"
        Me.PbEditWeight.Size = New System.Drawing.Size(64, 64)
        Me.PbEditWeight.TabIndex = 11
        Me.PbEditWeight.TabStop = False
        '
        'FrmEditWeight
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.ButCancel
        Me.ClientSize = New System.Drawing.Size(484, 236)
        Me.Controls.Add(Me.PbEditWeight)
        Me.Controls.Add(Me.NudWeightCurrent)
        Me.Controls.Add(Me.LabWeightCurrent)
        Me.Controls.Add(Me.NudWeightTransfer)
        Me.Controls.Add(Me.LabWeightTransfer)
        Me.Controls.Add(Me.CbTime)
        Me.Controls.Add(Me.LabTime)
        Me.Controls.Add(Me.ButSaveNew)
        Me.Controls.Add(Me.ButSaveClose)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.DtpDate)
        Me.Controls.Add(Me.LabDate)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmEditWeight"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FrmEditWeight"
        CType(Me.NudWeightTransfer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudWeightCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbEditWeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabDate As System.Windows.Forms.Label
    Friend WithEvents DtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents ButSaveClose As System.Windows.Forms.Button
    Friend WithEvents ButSaveNew As System.Windows.Forms.Button
    Friend WithEvents LabTime As System.Windows.Forms.Label
    Friend WithEvents CbTime As System.Windows.Forms.ComboBox
    Friend WithEvents LabWeightTransfer As System.Windows.Forms.Label
    Friend WithEvents NudWeightTransfer As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabWeightCurrent As System.Windows.Forms.Label
    Friend WithEvents NudWeightCurrent As System.Windows.Forms.NumericUpDown
    Friend WithEvents TtEditWeight As System.Windows.Forms.ToolTip
    Friend WithEvents PbEditWeight As System.Windows.Forms.PictureBox
    Friend WithEvents TotEditWeight As ToolTip
End Class

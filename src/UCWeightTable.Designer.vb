<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class UCWeightTable
    Inherits System.Windows.Forms.UserControl

    'UserControl essentially overrides Dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LabTitel = New System.Windows.Forms.Label()
        Me.DgvWeight = New System.Windows.Forms.DataGridView()
        Me.BsWeight = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.DgvWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BsWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabTitel
        '
        Me.LabTitel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabTitel.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabTitel.Location = New System.Drawing.Point(0, 0)
        Me.LabTitel.Name = "LabTitel"
        Me.LabTitel.Size = New System.Drawing.Size(780, 26)
        Me.LabTitel.TabIndex = 0
        Me.LabTitel.Text = "LabTitel"
        Me.LabTitel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DgvWeight
        '
        Me.DgvWeight.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DgvWeight.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvWeight.Location = New System.Drawing.Point(5, 31)
        Me.DgvWeight.Margin = New System.Windows.Forms.Padding(5, 5, 3, 3)
        Me.DgvWeight.Name = "DgvWeight"
        Me.DgvWeight.Size = New System.Drawing.Size(750, 366)
        Me.DgvWeight.TabIndex = 1
        '
        'UCWeightTable
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.DgvWeight)
        Me.Controls.Add(Me.LabTitel)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "UCWeightTable"
        Me.Size = New System.Drawing.Size(780, 400)
        CType(Me.DgvWeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BsWeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LabTitel As Label
    Friend WithEvents DgvWeight As DataGridView
    Friend WithEvents BsWeight As BindingSource
End Class

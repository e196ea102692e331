' A user control that shows the weight records of MyDSWeight.DtWeight in a read-only grid, sorted
' by W_Date, and offers four methods that move the current row. OnLoad binds BsWeight to the
' table, styles DgvWeight and then sets its DataSource, which raises DataSourceChanged, where the
' ten columns are created and tied to table fields. The column indices 0 to 9 fixed there are what
' CellFormatting and CellToolTipTextNeeded rely on to colour values, pick the symbol and choose
' tool tips. A picture box with a scale image is added in OnLoad, kept at the right edge by the
' SizeChanged handler and disposed together with the control.
Imports WeightControl.ModAppData

Public Class UCWeightTable

#Region "Properties"
    Public Property TitleText() As String
        Get
            Return LabTitel.Text
        End Get
        Set(ByVal value As String)
            LabTitel.Text = value
        End Set
    End Property
    Public Property TitleForeColor() As Color
        Get
            Return LabTitel.ForeColor
        End Get
        Set(ByVal value As Color)
            LabTitel.ForeColor = value
        End Set
    End Property
    Public Property TitleBackColor() As Color
        Get
            Return LabTitel.BackColor
        End Get
        Set(ByVal value As Color)
            LabTitel.BackColor = value
        End Set
    End Property
#End Region

#Region "Methods"
    ''' <summary>
    ''' Does nothing with fewer than two rows. The grid shows BsWeight in its sorted order, so grid
    ''' row 0 and binding position 0 are the same record: the grid is scrolled to it and it is
    ''' selected before the position moves.
    ''' </summary>
    Public Sub MoveFirst()
        If BsWeight.Count > 1 Then
            DgvWeight.FirstDisplayedScrollingRowIndex() = 0
            DgvWeight.Rows(0).Selected() = True
            BsWeight.MoveFirst()
        End If
    End Sub
    Public Sub MoveBack()
        'Zeile zurück
        If BsWeight.Count > 1 AndAlso BsWeight.Position > 0 Then
            BsWeight.MovePrevious()
        End If
    End Sub
    Public Sub MoveNext()
        'Zeile vor
        If BsWeight.Count > 1 AndAlso BsWeight.Position < BsWeight.Count Then
            BsWeight.MoveNext()
        End If
    End Sub
    Public Sub MoveLast()
        'ans Ende
        If BsWeight.Count > 1 Then
            ' Uses Count - 1 as both the grid row index and the last binding position; with 5 rows
            ' that is row 4.
            DgvWeight.FirstDisplayedScrollingRowIndex() = BsWeight.Count - 1
            DgvWeight.Rows(BsWeight.Count - 1).Selected() = True
            BsWeight.MoveLast()
        End If
    End Sub
#End Region

#Region "Form Methods"
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        ' Sorting on W_Date puts the oldest record at row 0, so MoveFirst reaches the oldest and
        ' MoveLast the newest.
        BsWeight.DataSource = MyDSWeight.DtWeight
        BsWeight.Sort = "W_Date"

        DataGridViewDoubleBuffered(DgvWeight, True)
        With DgvWeight
            .AllowDrop = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            ' With automatic columns off, only the columns built in DgvWeight_DataSourceChanged
            ' appear.
            .AutoGenerateColumns = False
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
            .EnableHeadersVisualStyles = False
            .BackgroundColor() = SystemColors.AppWorkspace
            .DefaultCellStyle.BackColor() = SystemColors.Window
            .DefaultCellStyle.ForeColor() = SystemColors.ControlText
            .DefaultCellStyle.Font() = New Font("Microsoft Sans Serif", 12)
            .BorderStyle() = BorderStyle.FixedSingle
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = False
            .RowHeadersVisible = False
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            ' The grid is for display only, and selection is one whole row at a time, which the
            ' move methods depend on.
            .ReadOnly = True
            .RowsDefaultCellStyle.SelectionBackColor() = Color.SeaGreen
            .RowsDefaultCellStyle.SelectionForeColor() = SystemColors.HighlightText
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .ColumnHeadersHeight = 26
            .ColumnHeadersDefaultCellStyle.BackColor() = SystemColors.Control
            .ColumnHeadersDefaultCellStyle.SelectionBackColor() = SystemColors.Control
            .ColumnHeadersDefaultCellStyle.ForeColor() = SystemColors.WindowText
            .ColumnHeadersDefaultCellStyle.SelectionForeColor() = SystemColors.HighlightText
            .ColumnHeadersDefaultCellStyle.Font() = New Font("Microsoft Sans Serif", 12)
            .RowTemplate.Height() = 26
            .ShowCellToolTips() = True
            .ColumnHeadersVisible = True
            .CellBorderStyle() = DataGridViewCellBorderStyle.Sunken
            .StandardTab = False
            ' Setting DataSource here raises DataSourceChanged, so the columns are created at this
            ' point, after the styles above are already in place.
            .DataSource = BsWeight
            ' Mono binds a column to its DataPropertyName only when the grid binds again, so a new
            ' BindingContext makes the columns added in DataSourceChanged show their values.
            .BindingContext = New BindingContext
        End With

        'MyScale Laden
        MyScale.Image() = My.Resources.weight4
        MyScale.SizeMode() = PictureBoxSizeMode.AutoSize
        ' Only the image and size mode are set here; the position comes from
        ' UCWeightTable_SizeChanged.
        Controls.Add(MyScale)

        ' The base OnLoad is called last, so Load handlers see a bound and styled grid.
        MyBase.OnLoad(e)
    End Sub
#End Region

#Region "MyScale Initialisieren"
    ''' <summary>
    ''' Created along with the control and released in UCWeightTable_Disposed.
    ''' </summary>
    Friend MyScale As New PictureBox

    Private Sub UCWeightTable_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        With MyScale
            ' Right-aligns the picture with a 20 px margin and centres it vertically, shifted 15
            ' px down; for a 800x300 client area and a 100x120 image, Left = 800 - 100 - 20 = 680
            ' and Top = (300 - 120) / 2 + 15 = 105.
            .Left = Me.ClientSize.Width - .Width - 20
            .Top = (Me.ClientSize.Height - .Height) / 2 + 15
        End With

    End Sub

#End Region

#Region "UserControl Dispose"
    Private Sub UCWeightTable_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        MyScale.Dispose()
    End Sub

#End Region

#Region "DataGridView Methods"
    ''' <summary>
    ''' Column order matters: indices 0 to 9 are used by CellFormatting and CellToolTipTextNeeded.
    ''' Columns 0 and 1 both bind W_Date and differ only in format, "ddd" giving the short weekday
    ''' name and "d" the short date.
    ''' </summary>
    Private Sub DgvWeight_DataSourceChanged(sender As Object, e As EventArgs) Handles DgvWeight.DataSourceChanged
        With DgvWeight
            .Columns.Add("Col_Day", My.Resources.Language.Dgv_Day)
            .Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
            .Columns(0).DefaultCellStyle.Format = "ddd"
            .Columns(0).Width = 45
            .Columns(0).DataPropertyName = "W_Date"

            .Columns.Add("Col_Date", My.Resources.Language.Dgv_Date)
            .Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
            .Columns(1).DefaultCellStyle.Format = "d"
            .Columns(1).Width = 95
            .Columns(1).DataPropertyName = "W_Date"

            .Columns.Add("Col_Time", My.Resources.Language.Dgv_Time)
            .Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
            .Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            .Columns(2).DefaultCellStyle.Format = "HH:mm"
            .Columns(2).Width = 65
            .Columns(2).DataPropertyName = "W_Time"

            .Columns.Add("Col_Weight1", My.Resources.Language.Dgv_Weight1)
            .Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
            .Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
            .Columns(3).DefaultCellStyle.Format = "0.0 kg"
            .Columns(3).Width = 80
            .Columns(3).DataPropertyName = "W_Weight1"

            .Columns.Add("Col_Weight2", My.Resources.Language.Dgv_Weight2)
            .Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
            .Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
            .Columns(4).DefaultCellStyle.Format = "0.0 kg"
            .Columns(4).Width = 80
            .Columns(4).DataPropertyName = "W_Weight2"

            .Columns.Add("Col_GoneDays", My.Resources.Language.Dgv_GoneDays)
            .Columns(5).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
            .Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            ' Same blue that CellFormatting uses for unchanged values.
            .Columns(5).DefaultCellStyle.ForeColor() = Color.FromArgb(3, 40, 230)
            .Columns(5).DefaultCellStyle.BackColor() = SystemColors.InactiveCaption
            .Columns(5).DefaultCellStyle.Format = "0"
            .Columns(5).Width = 75
            .Columns(5).DataPropertyName = "W_GoneDays"

            ' The image column has no DataPropertyName; its picture is chosen per cell in
            ' DgvWeight_CellFormatting.
            Dim ImgColumn As New DataGridViewImageColumn With {
                .Name = "Col_Symbol",
                .HeaderText = "S",
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet,
                .SortMode = DataGridViewColumnSortMode.NotSortable,
                .Width = 25
            }
            .Columns.Add(ImgColumn)
            .Columns(6).DefaultCellStyle.BackColor() = SystemColors.InactiveCaption

            .Columns.Add("Col_WeightDiff", My.Resources.Language.Dgv_WeightDiff)
            .Columns(7).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
            .Columns(7).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
            .Columns(7).DefaultCellStyle.BackColor() = SystemColors.InactiveCaption
            ' Two format sections: positive and zero use the first, negative the second, so 250
            ' shows as "+250 g", -120 as "-120 g" and 0 as "+0 g".
            .Columns(7).DefaultCellStyle.Format = "+0 g;-0 g"
            .Columns(7).Width = 80
            .Columns(7).DataPropertyName = "W_WeightDiff"

            .Columns.Add("Col_WeightTotDiff", My.Resources.Language.Dgv_TotWeightDiff)
            .Columns(8).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
            .Columns(8).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
            .Columns(8).DefaultCellStyle.BackColor() = SystemColors.InactiveCaption
            .Columns(8).DefaultCellStyle.Format = "0 g"
            .Columns(8).ValueType = GetType(Single)
            .Columns(8).Width = 80
            .Columns(8).DataPropertyName = "W_TotWeightDiff"

            .Columns.Add("Col_Average", My.Resources.Language.Dgv_Average)
            ' Fill mode lets this last column take the width left over by the fixed columns, but
            ' never less than 100 px.
            .Columns(9).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Columns(9).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
            .Columns(9).DefaultCellStyle.BackColor() = SystemColors.InactiveCaption
            .Columns(9).DefaultCellStyle.Format = "0 " & My.Resources.Language.Dgv_Unit1
            .Columns(9).ValueType = GetType(Single)
            .Columns(9).MinimumWidth = 100
            .Columns(9).DataPropertyName = "W_Average"
        End With
    End Sub

    Private Sub DgvWeight_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DgvWeight.RowsAdded
        ' e.RowIndex is the first of the added rows, so the grid scrolls to it and selects it.
        DgvWeight.FirstDisplayedScrollingRowIndex() = e.RowIndex
        DgvWeight.Rows(e.RowIndex).Selected() = True
    End Sub

    Private Sub DgvWeight_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DgvWeight.CellFormatting
        ' Columns 7, 8 and 9 are coloured by sign: zero blue, negative green, positive red. For
        ' example, -300 turns green and is shown as "-300 g".
        If e.ColumnIndex > 6 Then
            Dim TempValue As Single = CSng(e.Value)
            If Not Single.IsNaN(TempValue) Then
                ' Compares the converted Single, so 0.0 matches Case 0 and any negative value
                ' matches Case Is < 0.
                Select Case TempValue
                    Case 0  'Gewicht unverändert
                        e.CellStyle.ForeColor() = Color.FromArgb(3, 40, 230)
                    Case Is < 0  'Gewicht erniedrigt
                        e.CellStyle.ForeColor() = Color.FromArgb(20, 160, 40)
                    Case Else  'Gewicht erhöht
                        e.CellStyle.ForeColor() = Color.FromArgb(230, 10, 40)
                End Select
            Else
                'ZeroDivisionError
                e.Value() = 0
                e.CellStyle.ForeColor() = Color.FromArgb(3, 40, 230)
            End If
        ElseIf e.ColumnIndex = 6 Then  'Symbol
            ' Reads the raw, unformatted value of column 7 in the same row. A value of 0 or below
            ' gives the smiley; anything else gives the cross, including NaN, because NaN <= 0 is
            ' False.
            Dim diff As Double = CDbl(DgvWeight.Rows(e.RowIndex).Cells(7).Value)  'Gewichtsdifferenz
            If diff <= 0 Then
                e.Value() = My.Resources.smile16        'Smiley
            Else
                e.Value() = My.Resources.cross16        'Kreuz
            End If
        End If
    End Sub

    Private Sub DgvWeight_CellToolTipTextNeeded(sender As Object, e As DataGridViewCellToolTipTextNeededEventArgs) Handles DgvWeight.CellToolTipTextNeeded
        ' Column indices follow the order in which the columns are created in
        ' DgvWeight_DataSourceChanged.
        Select Case e.ColumnIndex
            Case 0
                e.ToolTipText = My.Resources.Language.ToolTip_Weekday
            Case 1
                e.ToolTipText = My.Resources.Language.ToolTip_DateOfMeasurement
            Case 2
                e.ToolTipText = My.Resources.Language.ToolTip_TimeOfMeasurement
            Case 3
                e.ToolTipText = My.Resources.Language.ToolTip_WeightValueTransfer
            Case 4
                e.ToolTipText = My.Resources.Language.ToolTip_MeasuredWeight
            Case 5
                e.ToolTipText = My.Resources.Language.ToolTip_PeriodOfRecording
            Case 6
                ' Follows the same rule as the symbol in CellFormatting. For the header cell,
                ' RowIndex is -1; AndAlso then skips the cell lookup, and the header gets the
                ' App_Oje text.
                If e.RowIndex >= 0 AndAlso CDbl(DgvWeight.Rows(e.RowIndex).Cells(7).Value) <= 0 Then  'Gewichtsdifferenz
                    e.ToolTipText = My.Resources.Language.App_JuHu
                Else
                    e.ToolTipText = My.Resources.Language.App_Oje
                End If
            Case 7
                e.ToolTipText = My.Resources.Language.ToolTip_WeightDifferenceFromPreviousMeasurement
            Case 8
                e.ToolTipText = My.Resources.Language.ToolTip_WeightDifferenceDuringRecording
            Case 9
                e.ToolTipText = My.Resources.Language.ToolTip_AverageValueSinceRecording
        End Select
    End Sub

#End Region
End Class

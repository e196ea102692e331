''' <summary>
''' The rules and error paths that the main window's tasks rest on: the stored data, the add dialog
''' and the table's formatting.
''' </summary>
Public Class RuleTests
    Inherits AppTest

    <Fact>
    Public Sub AppData_EmptyTableAndFilterEdges()
        ' With no rows, both date getters fall back to the same fixed date, and the weight getters
        ' return 0.
        Assert.Equal(#3/19/1960#, GetFirstSavedDate())
        Assert.Equal(#3/19/1960#, GetLastSavedDate())
        Assert.Equal(0D, GetFirstSavedWeight())
        Assert.Equal(0D, GetLastSavedWeight())
        ' An empty filter on an empty table yields 0 rather than an error.
        Assert.Equal(0.0, GetMinimumWeight(""))

        Seed((#3/1/2026#, 82.4F, 82.0F), (#3/2/2026#, 82.0F, 81.5F))

        ' The first weight is the first value of the earliest row and the last weight is the
        ' second value of the latest row, so 82.4 and 81.5 here.
        Assert.Equal(82.4D, GetFirstSavedWeight())
        Assert.Equal(81.5D, GetLastSavedWeight())
        ' A filter that matches no rows gives 0 for both the minimum and the maximum.
        Assert.Equal(0.0, GetMinimumWeight("W_Date > #1/1/2030#"))
        Assert.Equal(0.0, GetMaximumWeight("W_Date > #1/1/2030#"))
    End Sub

    <Fact>
    Public Sub AppData_SavesOnlyChanges()
        Seed((#3/1/2026#, 82.4F, 82.0F))

        ' Seeded rows carry no pending changes, so the save writes no file.
        SaveAppDataset()
        Assert.False(IO.File.Exists(GetAppDatasetFile()))

        ' One edit is enough to make the save write the file and clear HasChanges.
        MyDSWeight.DtWeight(0).W_Weight2 = 81.0F
        SaveAppDataset()
        Assert.True(IO.File.Exists(GetAppDatasetFile()))
        Assert.False(MyDSWeight.HasChanges)
    End Sub

    <Fact>
    Public Sub AppData_UnreadableFileIsReportedAndLeavesAnEmptyWorkingTable()
        IO.File.WriteAllText(GetAppDatasetFile(), "no weights here")
        ' The reply is registered before StartMain so that the message box raised while loading
        ' the unreadable file gets answered; the returned function is read only after startup.
        Dim Caption = AnswerMessage(DialogResult.OK)

        StartMain()

        Assert.NotNull(Caption())
        Assert.Equal(0, MyDSWeight.DtWeight.Count)
        ' No copy is made from a file that failed to load.
        Assert.False(IO.File.Exists(GetApplicationDataFolder() & "WeightCopy.xml"))
        ' The failed read must not leave the table in load mode, which hides new rows from the grid.
        Seed((#3/1/2026#, 82.4F, 82.0F))
        Assert.Equal(1, Main.MyWeightTable.DgvWeight.Rows.Count)
    End Sub

    <Fact>
    Public Sub AddDialog_FirstEntrySaveNewAndDateInUse()
        StartMain()
        Dim Refused As Func(Of String) = Nothing
        Dim NextDate As Date, NextTransfer As Decimal, StillOpen As Boolean
        ' The handler drives the add dialog while the toolbar click below is still in progress.
        WhenShown(Function(F) TypeOf F Is FrmEditWeight,
                  Sub(F)
                      Dim Dialog = CType(F, FrmEditWeight)
                      Dialog.NudWeightCurrent.Value = 80.6D
                      ' Save & New stores today's entry, moves the date on one day and carries
                      ' 80.6 into the transfer field.
                      Dialog.ButSaveNew.PerformClick()
                      NextDate = Dialog.DtpDate.Value.Date
                      NextTransfer = Dialog.NudWeightTransfer.Value

                      ' The picker's lower bound keeps used dates out; it is lowered to reach the check.
                      Dialog.DtpDate.MinDate = Today.AddYears(-1)
                      ' Today is now taken, so Save & Close must refuse with a message and leave
                      ' DialogResult at None.
                      Dialog.DtpDate.Value = Today
                      Refused = AnswerMessage(DialogResult.OK)
                      Dialog.ButSaveClose.PerformClick()
                      StillOpen = Dialog.DialogResult = DialogResult.None
                      ' Cancel closes the dialog so that the toolbar click can return.
                      Dialog.ButCancel.PerformClick()
                  End Sub)

        Main.TsbAddWeight.PerformClick()

        ' Single also proves that the refused save added no row.
        Dim First = MyDSWeight.DtWeight.Single
        Assert.Equal(Today, First.W_Date)
        Assert.Equal(0, First.W_GoneDays)
        Assert.Equal(0.0F, First.W_WeightDiff)
        Assert.Equal(0.0F, First.W_TotWeightDiff)
        Assert.Equal(Today.AddDays(1), NextDate)
        Assert.Equal(80.6D, NextTransfer)
        Assert.NotNull(Refused())
        Assert.True(StillOpen)
    End Sub

    <Fact>
    Public Sub Table_ColoursChangesAndPicksTheSymbol()
        ' Going from row to row, the weights fall (82.4 to 82.0, 82.0 to 81.5) and then rise (81.5
        ' to 82.5), giving a loss and a gain to colour.
        SeedFile((#3/1/2026#, 82.4F, 82.0F), (#3/2/2026#, 82.0F, 81.5F), (#3/3/2026#, 81.5F, 82.5F))
        StartMain()
        Dim Grid As DataGridView = Main.MyWeightTable.DgvWeight
        Dim Colour As Color
        ' Only the fore colour of the most recently formatted cell is kept.
        AddHandler Grid.CellFormatting, Sub(sender, e) Colour = e.CellStyle.ForeColor
        Dim Blue = Color.FromArgb(3, 40, 230), Green = Color.FromArgb(20, 160, 40), Red = Color.FromArgb(230, 10, 40)

        ' Row 0 is the first entry: no change, and an average of 0 / 0 days.
        For Each Expected In {(0, 7, Blue), (0, 9, Blue), (1, 7, Green), (1, 8, Green), (2, 7, Red), (2, 8, Red)}
            ' Reading FormattedValue raises CellFormatting, which sets Colour for this cell.
            Dim Shown = Grid.Rows(Expected.Item1).Cells(Expected.Item2).FormattedValue
            Assert.Equal(Expected.Item3.ToArgb, Colour.ToArgb)
        Next
        Assert.Equal("0 " & Language.Dgv_Unit1, Grid.Rows(0).Cells(9).FormattedValue)

        ' The symbols are compared by the top-left pixel: a smile for no change or a loss, a cross
        ' for a gain.
        Dim Smile = Resources.smile16.GetPixel(0, 0), Cross = Resources.cross16.GetPixel(0, 0)
        Assert.Equal(Smile, CType(Grid.Rows(0).Cells(6).FormattedValue, Bitmap).GetPixel(0, 0))
        Assert.Equal(Smile, CType(Grid.Rows(1).Cells(6).FormattedValue, Bitmap).GetPixel(0, 0))
        Assert.Equal(Cross, CType(Grid.Rows(2).Cells(6).FormattedValue, Bitmap).GetPixel(0, 0))
    End Sub

End Class

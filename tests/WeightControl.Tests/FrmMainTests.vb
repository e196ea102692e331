''' <summary>
''' One test per task of the main window, through FrmMain as the application starts it: its
''' toolbar buttons, the dialogs they open and the two views it creates.
''' </summary>
Public Class FrmMainTests
    Inherits AppTest

    <Fact>
    Public Sub Start_LoadsWeightFileIntoStatusStripAndKeepsBackup()
        SeedFile((#3/1/2026#, 82.4F, 82.0F), (#3/2/2026#, 82.0F, 81.5F), (#3/4/2026#, 81.5F, 81.75F))

        StartMain()

        ' Three records and a start on 1 March follow from the seeded file. The start weight 82.4
        ' is the first entry's first weight, and 81.5 is the lowest weight seeded.
        Assert.Equal(String.Format(Language.Info_Records, 3), Main.TsslRecords.Text)
        Assert.Equal(String.Format(Language.Info_DietStart, #3/1/2026#.ToShortDateString), Main.TsslDietStart.Text)
        Assert.Equal(String.Format(Language.Info_StartWeight, 82.4D), Main.TsslStartWeight.Text)
        Assert.Equal(String.Format(Language.Info_MinWeight, 81.5D), Main.TsslMinWeight.Text)
        ' The backup sits in the application-data folder the base class made new for this test, so
        ' its presence shows that this start wrote it.
        Assert.True(IO.File.Exists(GetApplicationDataFolder() & "WeightCopy.xml"))
    End Sub

    <Fact>
    Public Sub Table_ShowsLoadedAndAddedEntriesInTheirFormats()
        SeedFile((#3/2/2026#, 82.4F, 82.0F))
        StartMain()

        ' This row is added after the window is open, so the second grid row checks that the grid
        ' follows MyDSWeight. Seed gives it 1 day, (81.5 − 82.0)·1000 = −500 g from the last
        ' weight, and against the first entry's 82.4, (81.5 − 82.4)·1000 = −900 g in all.
        Seed((#3/3/2026#, 82.0F, 81.5F))

        Dim Grid As DataGridView = Main.MyWeightTable.DgvWeight
        Assert.Equal(#3/2/2026#.ToString("d"), Grid.Rows(0).Cells(1).FormattedValue)
        Dim Shown As String() = Grid.Rows(1).Cells.Cast(Of DataGridViewCell).Where(Function(C) C.ColumnIndex <> 6).Select(Function(C) CStr(C.FormattedValue)).ToArray
        ' The last cell is the total difference divided by the one gone day, the same rule the add
        ' test checks with −1200 / 2.
        Assert.Equal({#3/3/2026#.ToString("ddd"), #3/3/2026#.ToString("d"), "08:00", 82.0.ToString("0.0 kg"), 81.5.ToString("0.0 kg"),
                      "1", "-500 g", "-900 g", "-900 " & Language.Dgv_Unit1}, Shown)
    End Sub

    <Fact>
    Public Sub Navigation_MovesPositionAndSelectedRow()
        SeedFile((#3/1/2026#, 82.4F, 82.0F), (#3/2/2026#, 82.0F, 81.5F), (#3/3/2026#, 81.5F, 81.2F))
        StartMain()
        Dim Table As UCWeightTable = Main.MyWeightTable

        ' Each click is checked against the position the click before left: first 0, next 1, last
        ' 2, back 1. The grid's current row must follow the binding source each time.
        For Each [Step] In {(Main.TsbMoveFirst, 0), (Main.TsbMoveNext, 1), (Main.TsbMoveLast, 2), (Main.TsbMoveBack, 1)}
            [Step].Item1.PerformClick()
            Assert.Equal([Step].Item2, Table.BsWeight.Position)
            Assert.Equal([Step].Item2, Table.DgvWeight.CurrentRow.Index)
        Next
    End Sub

    <Fact>
    Public Sub Navigation_WithOneRowNothingMoves()
        SeedFile((#3/1/2026#, 82.4F, 82.0F))
        StartMain()

        ' With a single row every button must keep position 0, so no button may step past either
        ' end.
        For Each Button In {Main.TsbMoveFirst, Main.TsbMoveNext, Main.TsbMoveLast, Main.TsbMoveBack}
            Button.PerformClick()
            Assert.Equal(0, Main.MyWeightTable.BsWeight.Position)
        Next
    End Sub

    <Fact>
    Public Sub Add_NewEntryFollowsFromTheEntriesBefore()
        SeedFile((#3/1/2026#, 82.4F, 82.0F), (#3/2/2026#, 82.0F, 81.5F))
        StartMain()
        ' The handler is set before the click because the click opens the dialog modally and
        ' returns only after the handler has saved and closed it.
        WhenShown(Function(F) TypeOf F Is FrmEditWeight,
                  Sub(F)
                      Dim Dialog = CType(F, FrmEditWeight)
                      Dialog.NudWeightCurrent.Value = 81.2D
                      Dialog.ButSaveClose.PerformClick()
                  End Sub)

        Main.TsbAddWeight.PerformClick()

        ' The new row is expected on 3 March, the day after the last entry. That gives 2 days
        ' since 1 March, (81.2 − 81.5)·1000 = −300 g from the last weight, (81.2 − 82.4)·1000 =
        ' −1200 g in all, and −1200 / 2 = −600 g a day. Precision 2 allows for rounding of the
        ' single-precision weights.
        Dim Added = MyDSWeight.DtWeight.FindByW_Date(#3/3/2026#)
        Assert.Equal(2, Added.W_GoneDays)
        Assert.Equal(-300, Added.W_WeightDiff, 2)
        Assert.Equal(-1200, Added.W_TotWeightDiff, 2)
        Assert.Equal(-600, Added.W_Average, 2)
        Assert.Equal(String.Format(Language.Info_Records, 3), Main.TsslRecords.Text)
        Assert.Equal(String.Format(Language.Info_MinWeight, 81.2F), Main.TsslMinWeight.Text)
    End Sub

    <Fact>
    Public Sub EditLast_RewritesTheLastRowFromTheDialog()
        SeedFile((#3/1/2026#, 82.4F, 82.0F), (#3/2/2026#, 82.0F, 81.5F))
        StartMain()
        Dim Opened As (Time As String, Transfer As Decimal, Current As Decimal, DateLocked As Boolean) = Nothing
        WhenShown(Function(F) TypeOf F Is FrmEditWeight,
                  Sub(F)
                      Dim Dialog = CType(F, FrmEditWeight)
                      Opened = (Dialog.CbTime.Text, Dialog.NudWeightTransfer.Value, Dialog.NudWeightCurrent.Value, Not Dialog.DtpDate.Enabled)
                      Dialog.CbTime.Text = "07:15"
                      Dialog.NudWeightCurrent.Value = 81.0D
                      Dialog.ButSaveClose.PerformClick()
                  End Sub)

        Main.TsbEditWeight.PerformClick()

        ' The dialog opens on the last row: its 08:00 time from Seed, 82.0 as the first weight,
        ' 81.5 as the current weight, and a date that cannot be changed.
        Assert.Equal(("08:00", 82.0D, 81.5D, True), Opened)
        Dim Last = MyDSWeight.DtWeight.FindByW_Date(#3/2/2026#)
        Assert.Equal(#7:15:00 AM#.TimeOfDay, Last.W_Time.TimeOfDay)
        Assert.Equal(81.0F, Last.W_Weight2)
        ' −1000 is (81.0 − 82.0)·1000, the new weight against the entry before it. The unchanged
        ' count shows that the edit replaced the row rather than adding one.
        Assert.Equal(-1000, Last.W_WeightDiff, 2)
        Assert.Equal(2, MyDSWeight.DtWeight.Count)
    End Sub

    <Fact>
    Public Sub DeleteLast_RemovesTheRowOnlyWhenConfirmed()
        SeedFile((#3/1/2026#, 82.4F, 82.0F), (#3/2/2026#, 82.0F, 81.5F))
        StartMain()

        ' Each answer is armed before its click because the confirmation box holds PerformClick
        ' until it is answered. Cancel must leave both rows.
        AnswerMessage(DialogResult.Cancel)
        Main.TsbDelWeight.PerformClick()
        Assert.Equal(2, MyDSWeight.DtWeight.Count)

        AnswerMessage(DialogResult.OK)
        Main.TsbDelWeight.PerformClick()
        Assert.Equal(1, MyDSWeight.DtWeight.Count)
        ' Reading the file back shows that the deletion reached the disk and not only MyDSWeight.
        Dim Stored As New DSWeight
        Stored.ReadXml(GetAppDatasetFile(), XmlReadMode.IgnoreSchema)
        Assert.Null(Stored.DtWeight.FindByW_Date(#3/2/2026#))
        Assert.NotNull(Stored.DtWeight.FindByW_Date(#3/1/2026#))
    End Sub

    <Fact>
    Public Sub Diagram_ShowsTheMonthWithItsForecast()
        SeedFile((#2/27/2026#, 81.5F, 81.0F), (#3/1/2026#, 81.0F, 82.0F), (#3/2/2026#, 82.0F, 81.5F), (#3/4/2026#, 81.5F, 81.75F))
        StartMain()

        Main.TsbDiagram.PerformClick()

        Dim Chart = Main.MyWeightDiagram.ChtWeight
        Assert.Equal(3, Chart.Series(0).Points.Count)
        Assert.Equal(4, Chart.Series(1).Points.Count)
        ' MonthNames is zero-based, so index 2 is March. Series 0 holds only the three March
        ' entries, and 27 February is left out.
        Assert.Equal(String.Format(Language.Cht_Recording, Globalization.CultureInfo.CurrentCulture.DateTimeFormat.MonthNames(2), 2026), Chart.Titles(0).Text)
        ' 81.4 and 82.1 are the lowest and highest March second weights, 81.5 and 82.0, each
        ' widened by 0.1.
        Assert.Equal(81.4, Chart.ChartAreas(0).AxisY.Minimum, 5)
        Assert.Equal(82.1, Chart.ChartAreas(0).AxisY.Maximum, 5)

        ' February has one entry: its point replaces March's and no trend is drawn.
        Main.MyWeightDiagram.CbMonth.SelectedIndex = 1
        Main.MyWeightDiagram.SetWeightsFilter()
        Assert.Equal(1, Chart.Series(0).Points.Count)
        Assert.Empty(Chart.Series(1).Points)

        ' A chart that was never shown can still be disposed.
        Call New UCWeightDiagram().Dispose()
    End Sub

    <Fact>
    Public Sub Close_WritesChangesAndStoresTheBounds()
        SeedFile((#3/1/2026#, 82.4F, 82.0F))
        StartMain()
        ' The change is made in memory only, so reading the file after Close shows that closing
        ' writes it.
        MyDSWeight.DtWeight(0).W_Weight2 = 80.0F
        Main.Bounds = New Rectangle(120, 90, 900, 600)

        Main.Close()

        Dim Stored As New DSWeight
        Stored.ReadXml(GetAppDatasetFile(), XmlReadMode.IgnoreSchema)
        Assert.Equal(80.0F, Stored.DtWeight(0).W_Weight2)
        Assert.Equal(New Size(900, 600), WeightControl.My.Settings.FrmSize)
        Assert.Equal(New Point(120, 90), WeightControl.My.Settings.FrmLocation)
    End Sub

End Class

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base of the tests: each test gets its own application-data folder (Mono takes it from
''' XDG_CONFIG_HOME at each call) and starts from an empty MyDSWeight.
''' </summary>
Public MustInherit Class AppTest
    Implements IDisposable

    Protected Main As FrmMain

    Protected Sub New()
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", IO.Path.Combine(IO.Path.GetTempPath, "WeightControl.Tests", Guid.NewGuid.ToString("N")))
        MyDSWeight.Clear()
        MyDSWeight.AcceptChanges()
    End Sub

    ''' <summary>Writes Weight.xml with one entry per (date, weight1, weight2) and leaves MyDSWeight empty.</summary>
    Protected Shared Sub SeedFile(ParamArray entries As (Day As Date, Weight1 As Single, Weight2 As Single)())
        Seed(entries)
        MyDSWeight.WriteXml(GetAppDatasetFile(), XmlWriteMode.IgnoreSchema)
        MyDSWeight.Clear()
        MyDSWeight.AcceptChanges()
    End Sub

    ''' <summary>Adds one accepted row per entry, with the days and differences the add dialog gives.</summary>
    Protected Shared Sub Seed(ParamArray entries As (Day As Date, Weight1 As Single, Weight2 As Single)())
        For Each E In entries
            Dim Empty As Boolean = MyDSWeight.DtWeight.Count = 0
            MyDSWeight.DtWeight.AddDtWeightRow(E.Day, E.Weight1, E.Weight2, #8:00:00 AM#,
                If(Empty, 0US, CUShort((E.Day - GetFirstSavedDate()).TotalDays)),
                If(Empty, 0, (E.Weight2 - GetLastSavedWeight()) * 1000),
                If(Empty, 0, (E.Weight2 - GetFirstSavedWeight()) * 1000))
        Next
        MyDSWeight.AcceptChanges()
    End Sub

    ''' <summary>Creates and shows FrmMain as the application does, which loads Weight.xml.</summary>
    Protected Sub StartMain()
        Main = New FrmMain
        Main.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Starts a timer that waits for the first open form that matches and hands it to answer; a
    ''' modal dialog or message box shown after this call is answered from inside its own loop.
    ''' </summary>
    Protected Shared Sub WhenShown(match As Func(Of Form, Boolean), answer As Action(Of Form))
        Dim Waiter As New Timer With {.Interval = 50}
        AddHandler Waiter.Tick,
            Sub()
                Dim Found As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(F) F.Visible AndAlso match(F))
                If Found IsNot Nothing Then
                    Waiter.Dispose()
                    answer(Found)
                End If
            End Sub
        Waiter.Start()
    End Sub

    ''' <summary>Answers the next message box with result; the function returned gives its caption once shown.</summary>
    Protected Shared Function AnswerMessage(result As DialogResult) As Func(Of String)
        Dim Caption As String = Nothing
        WhenShown(Function(F) F.GetType.Assembly IsNot GetType(FrmMain).Assembly,
                  Sub(F)
                      Caption = F.Text
                      F.DialogResult = result
                  End Sub)
        Return Function() Caption
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Main?.Dispose()
    End Sub

End Class

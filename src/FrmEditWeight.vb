Imports WeightControl.My.Resources

Partial Public Class FrmEditWeight

    Public Enum EditModes
        NewMode
        EditMode
    End Enum

    Private CurrEditMode As EditModes

    ''' <summary>
    ''' Without an argument CurrEditMode keeps its default, NewMode.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal EM As EditModes)

        InitializeComponent()

        CurrEditMode = EM

    End Sub

    ''' <summary>
    ''' The mode is read only in Load, so it must be set before the form is shown.
    ''' </summary>
    Public Property EditMode As EditModes
        Get
            Return CurrEditMode
        End Get
        Set(value As EditModes)
            CurrEditMode = value
        End Set
    End Property

    Private Sub ShowEmoji()
        ' Only a strict increase shows the cross; an unchanged weight shows the smile.
        If NudWeightCurrent.Value > NudWeightTransfer.Value Then
            PbEditWeight.Image = My.Resources.cross64
            TotEditWeight.SetToolTip(PbEditWeight, Language.App_Oje)
        Else
            PbEditWeight.Image = My.Resources.smile64
            TotEditWeight.SetToolTip(PbEditWeight, Language.App_JuHu)
            TotEditWeight.Active = True
        End If
    End Sub

    Private Function SaveWeights() As Boolean
        ' Speichern der neuen Messergebnisse
        Dim CurrRecord As DataRow
        ' A new entry is refused when its date already exists, while edit mode always rewrites the
        ' latest row.
        If CurrEditMode = EditModes.NewMode Then
            ' Im Datensatz nach dem Datum suchen
            CurrRecord = MyDSWeight.DtWeight.FindByW_Date(DtpDate.Value.Date)
            ' Wenn das Gewicht zum Datum noch nicht existiert muss es gesucht werden
            If CurrRecord Is Nothing Then
                ' Weil dieser Eintrag neu ist, wird ein Datensatz erstellt
                CurrRecord = MyDSWeight.DtWeight.NewRow
                ' Es wird das aktuelle Datum eingetragen
                CurrRecord("W_Date") = DtpDate.Value.Date
                ' Die benötigten Werte werden aus der Oberfläche entnommen und dem Datensatz zugewiesen
                CurrRecord("W_Time") = CDate(CbTime.Text)
                CurrRecord("W_Weight1") = NudWeightTransfer.Value
                CurrRecord("W_Weight2") = NudWeightCurrent.Value
                ' Auch die Berechnung der Gewichtsdifferenz zum letzten Eintrag kann jetzt durchgeführt werden.
                ' Zuvor muss aber noch auf Gültigkeit des letzten Eintrags überprüft werden.
                If GetFirstSavedDate() <> #3/19/1960# Then CurrRecord("W_GoneDays") = DateDiff(DateInterval.Day, GetFirstSavedDate(), DtpDate.Value.Date)
                ' Differenz Vortag
                If GetLastSavedWeight() > 0 Then CurrRecord("W_WeightDiff") = (NudWeightCurrent.Value - GetLastSavedWeight()) * 1000
                ' Gesamt Differenz Erster Eintrag
                If GetFirstSavedWeight() > 0 Then CurrRecord("W_TotWeightDiff") = (NudWeightCurrent.Value - GetFirstSavedWeight()) * 1000
                ' Der Datensatz wird zur Datenbank hinzugefügt
                MyDSWeight.DtWeight.Rows.Add(CurrRecord)
                ' Letzte Uhrzeit zur Vorauswahl des nächsten Eintrags speichern
                My.Settings.MyLastWeightTime = CbTime.Text
                Return True
            Else
                ' Diese Meldung wird ausgegeben, wenn zu diesem Datum bereits Gewichtsdaten vorhanden sind.
                MessageBox.Show(Language.Msg_DateInUse, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Returning False keeps the dialog open, because neither button handler acts on
                ' it.
                DtpDate.Focus()
                Return False
            End If
        Else
            ' Im Datensatz den letzten Eintrag suchen suchen
            CurrRecord = MyDSWeight.DtWeight.FindByW_Date(GetLastSavedDate())
            ' Zum aktuellen Datum gehört das aktuelle Gewicht
            CurrRecord("W_Time") = CDate(CbTime.Text)
            CurrRecord("W_Weight1") = NudWeightTransfer.Value
            CurrRecord("W_Weight2") = NudWeightCurrent.Value
            ' In edit mode the day's change is taken from the two fields, not from another stored
            ' row. For example, 82.4 to 81.9 gives (81.9 - 82.4) * 1000 = -500.
            CurrRecord("W_WeightDiff") = (NudWeightCurrent.Value - NudWeightTransfer.Value) * 1000
            ' Gesamt Differenz Erster Eintrag
            If GetFirstSavedWeight() > 0 Then CurrRecord("W_TotWeightDiff") = (NudWeightCurrent.Value - GetFirstSavedWeight()) * 1000
            ' Der Datensatz wurde bereits geändert und muss nicht zur Datenbank hinzugefügt werden
            Return True
        End If
    End Function

    Private Sub FrmEditWeight_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        LabDate.Text = Language.App_DateWeightRecord & ":"
        LabTime.Text = Language.App_TimeWeightRecord & ":"
        LabWeightTransfer.Text = Language.App_WeightTransferW1 & ":"
        LabWeightCurrent.Text = Language.App_WeightCurrentW2 & ":"

        With TtEditWeight
            .SetToolTip(DtpDate, Language.ToolTip_DateOfMeasurement)
            .SetToolTip(CbTime, Language.ToolTip_TimeOfMeasurement)
            .SetToolTip(NudWeightTransfer, Language.ToolTip_WeightValueTransfer)
            .SetToolTip(NudWeightCurrent, Language.ToolTip_MeasuredWeight)
        End With

        ' Tageszeiten in die Combobox eintragen
        Dim ih As Integer
        Dim im As Integer
        For ih = 0 To 23 Step 1
            For im = 0 To 45 Step 15
                CbTime.Items.Add(Format(ih, "00") & ":" & Format(im, "00"))
            Next
        Next

        ' Beschriftung der Buttons laden
        ButCancel.Text = Language.But_Cancel
        ButSaveClose.Text = Language.But_SaveClose
        ButSaveNew.Text = Language.But_SaveNew

        ' Nur bereits gespeicherte Daten abzüglich dem Wert für den aktuellen Tag können für Rückschlüsse benutzt werden.
        If GetLastSavedDate() <> #3/19/1960# Then DtpDate.MinDate = DateAdd(DateInterval.Day, 1, GetLastSavedDate())

        ' Bei einem neuen Eintrag werden einige Parameter übernommen,
        ' da man davon ausgehen kann, das die Zeit und das Gewicht ähnlich ist, wie beim letzten Mal.
        If CurrEditMode = EditModes.NewMode Then
            Me.Text = Language.Frm_NewWeight
            ' Im allerersten Eintrag gibt es noch keine Vorschläge, also muss der aktuelle Tag genommen werden.
            ' Sonst wird der Tag hinter dem letzten bereits gespeicherten Eintrag vorgeschlagen.
            If GetDataBaseRecords() = 0 Then
                DtpDate.Value = Now
            Else
                DtpDate.Value = DateAdd(DateInterval.Day, 1, GetLastSavedDate())
            End If
            CbTime.Text = My.Settings.MyLastWeightTime
            If GetLastSavedWeight() > 0 Then
                ' Both fields start with the same value, so the icon starts as the smile and the
                ' change starts at zero.
                NudWeightTransfer.Value = GetLastSavedWeight()
                NudWeightCurrent.Value = GetLastSavedWeight()
            Else
                NudWeightTransfer.Value = MyStartWeightTransfer
                NudWeightCurrent.Value = MyStartWeightTransfer
            End If
        Else
            ' Der aktuelle Eintrag wird korrigiert.
            Me.Text = Language.Frm_EditWeight
            DtpDate.MinDate = GetLastSavedDate()
            DtpDate.MaxDate = GetLastSavedDate()
            DtpDate.Value = GetLastSavedDate()
            DtpDate.Enabled = False
            LabDate.Enabled = False
            ButSaveNew.Visible = False
            ' Die aktuellen Daten zum letzten Eintrag laden
            Dim CurrRecord As DataRow
            ' Edit mode needs at least one saved entry; it loads the row for the last saved date.
            CurrRecord = MyDSWeight.DtWeight.FindByW_Date(GetLastSavedDate())
            CbTime.Text = Format(CurrRecord("W_Time"), "HH:mm")
            NudWeightTransfer.Value = CDec(CurrRecord("W_Weight1"))
            NudWeightCurrent.Value = CDec(CurrRecord("W_Weight2"))
        End If
    End Sub

    Private Sub FrmEditWeight_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
        ' Positionen ermitteln, bei denen die Trennlinien angezeigt werden sollen.
        ' Erstellen des Stiftes zum Zeichnen der Linie
        Using MyPen As New Pen(SystemColors.AppWorkspace, 2)
            Dim MyY As Integer
            ' Zeichnen der ersten Linie
            MyY = ButCancel.Top - 5
            e.Graphics.DrawLine(MyPen, 10, MyY, Me.ClientSize.Width - 10, MyY)
            ' Zeichnen der zweiten Linie
            MyY = LabWeightTransfer.Top - 15
            e.Graphics.DrawLine(MyPen, 10, MyY, Me.ClientSize.Width - 10, MyY)
        End Using
    End Sub

    Private Sub NudWeightCurrent_ValueChanged(sender As Object, e As EventArgs) Handles NudWeightCurrent.ValueChanged
        ShowEmoji()
    End Sub

    Private Sub NudWeightTransfer_ValueChanged(sender As Object, e As EventArgs) Handles NudWeightTransfer.ValueChanged
        ShowEmoji()
    End Sub

    ''' <summary>
    ''' ButSaveClose has no DialogResult of its own, so the dialog closes only after a successful
    ''' save.
    ''' </summary>
    Private Sub ButSaveClose_Click(sender As Object, e As EventArgs) Handles ButSaveClose.Click
        ' Speichern der neuen Messergebnisse und schließen des Formulars    
        If SaveWeights() Then Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub ButSaveNew_Click(sender As Object, e As EventArgs) Handles ButSaveNew.Click
        ' Speichern der neuen Messergebnisse und neuen Eintrag anlegen
        If SaveWeights() Then
            ' The date moves ahead one day before MinDate is raised, and the transfer weight is
            ' reloaded after the row was added, so the next entry follows this one.
            DtpDate.Value = DtpDate.Value.AddDays(1)
            DtpDate.MinDate = DateAdd(DateInterval.Day, 1, GetLastSavedDate())
            NudWeightTransfer.Value = GetLastSavedWeight()
            NudWeightCurrent.Focus()
        End If
    End Sub
End Class

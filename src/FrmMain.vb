Imports AutoUpdaterDotNET

''' <summary>
''' Main window that switches between the weight table and the chart and keeps the status strip in
''' step with the stored entries.
''' </summary>
Public Class FrmMain

    ''' <summary>
    ''' Both views fill the same panel, so BringToFront alone decides which one is visible; the
    ''' table, added first, starts on top.
    ''' </summary>
    Friend MyWeightTable As UCWeightTable
    Friend MyWeightDiagram As UCWeightDiagram

#Region "Form handling"

    ''' <summary>
    ''' Restores the window state, size and location saved when the form was last closed.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügt Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        WindowState = My.Settings.FrmWindowState
        ' The minimum size is set before the stored size so that a smaller stored size is raised
        ' to 780 x 500.
        MinimumSize = New Size(780, 500)
        Size = My.Settings.FrmSize
        Location = My.Settings.FrmLocation

    End Sub

#End Region

#Region "Form events"

    Private Sub FrmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Set form cap
        Dim msgCap As String = My.Application.Info.Title & " Version: " &
            My.Application.Info.Version.ToString() & " " & My.Application.Info.Copyright
        Text = msgCap

        ' Replace texts of toolstrip buttons
        TsbWeight.ToolTipText = My.Resources.Language.Mnu_WeightTable
        TsbDiagram.ToolTipText = My.Resources.Language.Mnu_WeightDiagram

        TsbMoveFirst.ToolTipText = My.Resources.Language.Mnu_MoveFirst
        TsbMoveBack.ToolTipText = My.Resources.Language.Mnu_MoveBack
        TsbMoveNext.ToolTipText = My.Resources.Language.Mnu_MoveNext
        TsbMoveLast.ToolTipText = My.Resources.Language.Mnu_MoveLast

        TsbAddWeight.ToolTipText = My.Resources.Language.Mnu_AddWeight
        TsbEditWeight.ToolTipText = My.Resources.Language.Mnu_EditWeight
        TsbDelWeight.ToolTipText = My.Resources.Language.Mnu_DelWeight

        TsbDonate.ToolTipText = My.Resources.Language.Mnu_Donate
        TsbExit.ToolTipText = My.Resources.Language.Mnu_Exit

        ' Load stored weight application dataset 
        LoadAppDataset()

        ' Initialize and set status strip elements in surface format
        ' (must be called after LoadAppDataset)
        TsslDsSize.Text = String.Format(My.Resources.Language.Info_DatabaseSize, GetDataBaseSize())
        TsslRecords.Text = String.Format(My.Resources.Language.Info_Records, GetDataBaseRecords())
        ' Diet start and start weight are set only here, at load, while records and minimum weight
        ' are also refreshed after adding, editing or deleting.
        TsslDietStart.Text = String.Format(My.Resources.Language.Info_DietStart, GetFirstSavedDate().ToShortDateString)
        TsslStartWeight.Text = String.Format(My.Resources.Language.Info_StartWeight, GetFirstSavedWeight)
        TsslMinWeight.Text = String.Format(My.Resources.Language.Info_MinWeight, GetMinimumWeight(""))

        ' Set user controls of weight table and weight diagram
        MyWeightTable = New UCWeightTable With {
            .Dock = DockStyle.Fill,
            .TitleText = My.Resources.Language.Mnu_WeightTable,
            .TitleBackColor = SystemColors.ActiveCaption,
            .TitleForeColor = SystemColors.ActiveCaptionText
        }

        MyWeightDiagram = New UCWeightDiagram With {
            .Dock = DockStyle.Fill,
            .TitleText = My.Resources.Language.Mnu_WeightDiagram,
            .TitleBackColor = SystemColors.ActiveCaption,
            .TitleForeColor = SystemColors.ActiveCaptionText
        }

        ' Add user controls to panels controls to form
        PanMain.Controls.AddRange({MyWeightTable, MyWeightDiagram})

    End Sub

    Private Sub FrmMain_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

        With My.Settings

            ' A minimized state is not stored, so the next start never opens minimized.
            If WindowState <> FormWindowState.Minimized Then
                ' Store window state
                .FrmWindowState = WindowState
                ' Size and location are stored only in the normal state, so the bounds of a
                ' maximized window do not replace the normal ones.
                If WindowState = FormWindowState.Normal Then
                    ' Store form size and location
                    .FrmSize = Size
                    .FrmLocation = Location
                End If
            End If

        End With

        ' Save weight application data set
        SaveAppDataset()

        ' Dispose used forms
        MyWeightTable.Dispose()
        ' Both views are disposed here because they are created in code rather than by the
        ' designer.
        MyWeightDiagram.Dispose()

        ' Close application
        Application.Exit()

    End Sub

#End Region

#Region "Toolstrip events"

    Private Sub TsbWeight_Click(sender As Object, e As EventArgs) Handles TsbWeight.Click

        ' Bring user control to front and set visibility
        MyWeightTable.BringToFront()

        ' Enable toolstrip controls
        TsbMoveFirst.Enabled = True
        ' Navigation and editing act on the table, so they are enabled only while it is shown.
        TsbMoveBack.Enabled = True
        TsbMoveNext.Enabled = True
        TsbMoveLast.Enabled = True

        TsbAddWeight.Enabled = True
        TsbEditWeight.Enabled = True
        TsbDelWeight.Enabled = True

    End Sub

    ''' <summary>
    ''' The filter is set again each time the chart is shown, so it reflects entries changed in the
    ''' table.
    ''' </summary>
    Private Sub TsbDiagram_Click(sender As Object, e As EventArgs) Handles TsbDiagram.Click

        ' Bring user control to front and set visibility
        MyWeightDiagram.BringToFront()
        ' Set weight filter
        MyWeightDiagram.SetWeightsFilter()

        ' Disable toolstrip controls
        TsbMoveFirst.Enabled = False
        ' These buttons act on the table and would have no visible effect while the chart is in
        ' front.
        TsbMoveBack.Enabled = False
        TsbMoveNext.Enabled = False
        TsbMoveLast.Enabled = False

        TsbAddWeight.Enabled = False
        TsbEditWeight.Enabled = False
        TsbDelWeight.Enabled = False

    End Sub

    Private Sub TsbMoveFirst_Click(sender As Object, e As EventArgs) Handles TsbMoveFirst.Click

        ' Move to first record and activate it
        MyWeightTable.MoveFirst()

    End Sub

    Private Sub TsbMoveBack_Click(sender As Object, e As EventArgs) Handles TsbMoveBack.Click

        ' Move to previous record and activate it
        MyWeightTable.MoveBack()

    End Sub

    Private Sub TsbMoveNext_Click(sender As Object, e As EventArgs) Handles TsbMoveNext.Click

        ' Move to next record and activate it
        MyWeightTable.MoveNext()

    End Sub

    Private Sub TsbMoveLast_Click(sender As Object, e As EventArgs) Handles TsbMoveLast.Click

        ' Move to last record and activate it
        MyWeightTable.MoveLast()

    End Sub

    Private Sub TsbAddWeight_Click(sender As Object, e As EventArgs) Handles TsbAddWeight.Click

        ' Create a form instance in NewMode to add a weight
        Using weightDialog As New FrmEditWeight(FrmEditWeight.EditModes.NewMode)
            weightDialog.ShowDialog()
        End Using

        ' Update number of records and minimum weight 
        TsslRecords.Text = String.Format(My.Resources.Language.Info_Records, GetDataBaseRecords())
        ' The labels are refreshed after the dialog closes, whether or not an entry was saved.
        TsslMinWeight.Text = String.Format(My.Resources.Language.Info_MinWeight, GetMinimumWeight(""))

    End Sub

    Private Sub TsbEditWeight_Click(sender As Object, e As EventArgs) Handles TsbEditWeight.Click

        ' Check if weight data set contains records
        If MyDSWeight.DtWeight.Count > 0 Then

            ' Create a form instance in EditMode to edit last weight record
            Using weightDialog As New FrmEditWeight(FrmEditWeight.EditModes.EditMode)
                ' Move to last record and activate it
                MyWeightTable.MoveLast()
                ' The table is moved to the last record before the dialog is shown, because this
                ' button edits only the last entry.
                weightDialog.ShowDialog()
            End Using

            ' Update minimum weight
            TsslMinWeight.Text = String.Format(My.Resources.Language.Info_MinWeight, GetMinimumWeight(""))
        End If

    End Sub

    Private Sub TsbDelWeight_Click(sender As Object, e As EventArgs) Handles TsbDelWeight.Click

        ' Check if weight data set contains records
        If MyDSWeight.DtWeight.Count > 0 Then
            ' Move to last record and activate it
            MyWeightTable.MoveLast()
            ' Ask for deleting last record
            Dim answer As DialogResult = MessageBox.Show(
                String.Format(My.Resources.Language.Msg_DeleteWeight, GetLastSavedDate().ToShortDateString),
                My.Application.Info.Title, MessageBoxButtons.OKCancel,
                MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

            If answer = DialogResult.OK Then
                ' Delete last record and save data set
                MyDSWeight.DtWeight.FindByW_Date(GetLastSavedDate()).Delete()
                ' Saving right away keeps the deletion even if the form is not closed normally.
                SaveAppDataset()
                ' Update number of records and minimum weight 
                TsslRecords.Text = String.Format(My.Resources.Language.Info_Records, GetDataBaseRecords())
                TsslMinWeight.Text = String.Format(My.Resources.Language.Info_MinWeight, GetMinimumWeight(""))
            End If

        End If

    End Sub

    Private Sub TsbDonate_Click(sender As Object, e As EventArgs) Handles TsbDonate.Click

        ' Process.Start on a link opens it with the default browser.
        Process.Start(My.Settings.DonateLink)

    End Sub

    Private Sub TsbExit_Click(sender As Object, e As EventArgs) Handles TsbExit.Click

        ' Close application
        Close()

    End Sub

#End Region

#Region "Timer events"

    ' Clock
    Private Sub TimeDate_Tick(sender As Object, e As EventArgs) Handles TimeDate.Tick

        ' Update time and date
        TsslDate.Text = Now.ToShortDateString()
        ' The first tick comes after the designer's 1000 ms, then every 15 s, so the shown time
        ' can lag by up to 15 s.
        TsslTime.Text = Now.ToShortTimeString()

        ' Renew timer every 15 seconds
        TimeDate.Interval = 15000

    End Sub

    ' Check for updates
    Private Sub TimeUpdate_Tick(sender As Object, e As EventArgs) Handles TimeUpdate.Tick

        ' Set title of the update-dialog
        AutoUpdater.AppTitle = My.Application.Info.Description

        ' Set size of the update-dialog
        AutoUpdater.UpdateFormSize = New Size(600, 250)

        ' Start the auto updater
        AutoUpdater.Start(My.Settings.UpdateLink)

        ' Disable timer
        TimeUpdate.Enabled = False

    End Sub

#End Region

End Class

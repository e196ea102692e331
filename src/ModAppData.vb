''' <summary>
''' Holds the application's single shared weight dataset and the helpers around it. It keeps a
''' per-user folder under the roaming application data path, loads and saves the dataset there as
''' XML without a schema, and answers queries about the stored weights. LoadAppDataset fills
''' MyDSWeight from Weight.xml and refreshes a backup copy, and SaveAppDataset writes the file back
''' only when rows changed. The query functions read the in-memory dataset, so they reflect the file
''' only after LoadAppDataset has run.
''' </summary>
Module ModAppData
    Public MyDSWeight As New DSWeight With {.DataSetName = "MyDSWeight", .SchemaSerializationMode = SchemaSerializationMode.IncludeSchema}
    'transfer of the weight from the calendar form to the weightcontrol
    Public MyStartWeightTransfer As Decimal = 50
    ''' <summary>
    ''' Sets the non-public DoubleBuffered property through reflection, because the grid does not
    ''' expose it publicly.
    ''' </summary>
    Sub DataGridViewDoubleBuffered(Dgv As DataGridView, Setting As Boolean)
        Dim Pi As Reflection.PropertyInfo = Dgv.GetType().GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Pi.SetValue(Dgv, Setting, Nothing)
    End Sub
    Function GetApplicationDataFolder() As String
        'Get the application data folder
        'e.g: c:\Users\username\AppData\Roaming
        Dim strAppDataFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        ' The trailing backslash lets callers append a file name directly, as GetAppDatasetFile
        ' does, and the folder is created on the first call.
        strAppDataFolder = strAppDataFolder & "\WeightControl\"
        If Not IO.Directory.Exists(strAppDataFolder) Then
            IO.Directory.CreateDirectory(strAppDataFolder)
        End If
        GetApplicationDataFolder = strAppDataFolder
    End Function

    Function GetAppDatasetFile() As String
        'the file is only on User Weight in a Application
        GetAppDatasetFile = GetApplicationDataFolder() & "Weight.xml"
    End Function

    Function GetDataBaseSize() As Integer
        If IO.File.Exists(GetAppDatasetFile) Then
            ' Length / 1024 yields a Double that is rounded to the Integer result, so 1536 bytes
            ' gives 2; with no file the result stays 0.
            GetDataBaseSize = My.Computer.FileSystem.GetFileInfo(GetAppDatasetFile).Length / 1024
        End If
    End Function
    Function GetDataBaseRecords() As Integer
        GetDataBaseRecords = MyDSWeight.DtWeight.Rows.Count
    End Function
    Sub LoadAppDataset()
        If IO.File.Exists(GetAppDatasetFile()) Then
            Try
                ' BeginLoadData suspends notifications, index upkeep and constraints during
                ' ReadXml, and every table is reactivated with EndLoadData on both the success and
                ' the failure path.
                For Each T As DataTable In MyDSWeight.Tables
                    T.BeginLoadData()
                Next

                MyDSWeight.ReadXml(GetAppDatasetFile(), XmlReadMode.IgnoreSchema)

                For Each T As DataTable In MyDSWeight.Tables
                    T.EndLoadData()
                Next

                ' A successful read overwrites WeightCopy.xml with the file just loaded; after a
                ' failed read the copy is only reported by its date, not loaded.
                IO.File.Copy(GetAppDatasetFile, GetApplicationDataFolder() & "WeightCopy.xml", True)
                'if an error, then get the dataset Copy
            Catch ex As Exception
                For Each T As DataTable In MyDSWeight.Tables
                    T.EndLoadData()
                Next
                MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                If IO.File.Exists(GetApplicationDataFolder() & "WeightCopy.xml") Then
                    Dim file As New IO.FileInfo(GetApplicationDataFolder() & "WeightCopy.xml")
                    'Message Information
                    MessageBox.Show(String.Format(My.Resources.Language.Msg_DatabaseFileCopy, file.LastWriteTime.ToShortDateString), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Try

        End If
        ' Runs even when no file exists, so loaded rows start Unchanged and HasChanges reflects
        ' only later edits.
        MyDSWeight.AcceptChanges()

    End Sub
    Sub SaveAppDataset()
        If MyDSWeight.HasChanges Then
            ' Accepting before writing leaves deleted rows out and clears HasChanges, so an
            ' unchanged dataset is not written again.
            MyDSWeight.AcceptChanges()
            MyDSWeight.WriteXml(GetAppDatasetFile(), XmlWriteMode.IgnoreSchema)
        End If
    End Sub
    Function GetFirstSavedDate() As Date
        If MyDSWeight.DtWeight.Rows.Count > 0 Then
            ' The row holding the smallest W_Date is fetched by that key, and its stored W_Date is
            ' returned.
            GetFirstSavedDate = CDate(MyDSWeight.DtWeight.Compute("MIN(W_Date)", ""))
            GetFirstSavedDate = CDate(MyDSWeight.DtWeight.FindByW_Date(GetFirstSavedDate)("W_Date"))
        Else
            ' An empty table returns this fixed date instead of passing the DBNull from Compute to
            ' CDate.
            GetFirstSavedDate = #3/19/1960#
        End If
    End Function
    Function GetLastSavedDate() As Date
        If MyDSWeight.DtWeight.Rows.Count > 0 Then
            GetLastSavedDate = CDate(MyDSWeight.DtWeight.Compute("MAX(W_Date)", ""))
            GetLastSavedDate = CDate(MyDSWeight.DtWeight.FindByW_Date(GetLastSavedDate)("W_Date"))
        Else
            GetLastSavedDate = #3/19/1960#
        End If
    End Function
    Function GetLastSavedWeight() As Decimal
        Dim ADate As Date
        If MyDSWeight.DtWeight.Rows.Count > 0 Then
            ADate = CDate(MyDSWeight.DtWeight.Compute("MAX(W_Date)", ""))
            ' Returns W_Weight2 of the latest date, while GetFirstSavedWeight reads W_Weight1 of
            ' the earliest date; both return 0 on an empty table.
            GetLastSavedWeight = CDec(MyDSWeight.DtWeight.FindByW_Date(ADate)("W_Weight2"))
        End If
    End Function
    Function GetFirstSavedWeight() As Decimal
        Dim ADate As Date
        If MyDSWeight.DtWeight.Rows.Count > 0 Then
            ADate = GetFirstSavedDate()
            GetFirstSavedWeight = CDec(MyDSWeight.DtWeight.FindByW_Date(ADate)("W_Weight1"))
        End If
    End Function
    Function GetMinimumWeight(F As String) As Double
        Dim R As Object
        If MyDSWeight.DtWeight.Rows.Count > 0 Then
            ' F is a row filter expression such as the one SetWeightsFilter builds; when no row
            ' matches, Compute returns DBNull and the result stays 0.
            R = MyDSWeight.DtWeight.Compute("MIN(W_Weight2)", F)
            If Not IsDBNull(R) Then GetMinimumWeight = R
        End If
    End Function
    Function GetMaximumWeight(F As String) As Double
        Dim R As Object
        If MyDSWeight.DtWeight.Rows.Count > 0 Then
            R = MyDSWeight.DtWeight.Compute("MAX(W_Weight2)", F)
            If Not IsDBNull(R) Then GetMaximumWeight = R
        End If
    End Function
End Module

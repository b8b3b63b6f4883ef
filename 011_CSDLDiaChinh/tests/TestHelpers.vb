<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helpers: a database made from the program's schema script, opened as ConnectDB leaves it
''' after a passed licence check, and the answering of the program's message boxes and dialogs.
''' </summary>
Public Module TestHelpers
    Public Messages As New List(Of String)
    Private Answers As New Queue(Of DialogResult)
    Private Dialogs As New List(Of KeyValuePair(Of Type, Action(Of Form)))
    Private WithEvents Watcher As Timer

    ''' <summary>Records every message box from now on and answers them in turn (then Yes).</summary>
    Public Sub WatchMessages(ParamArray AnswersInTurn() As DialogResult)
        Messages.Clear()
        Answers = New Queue(Of DialogResult)(AnswersInTurn)
        Dialogs.Clear()
        If Watcher Is Nothing Then Watcher = New Timer With {.Interval = 40}
        Watcher.Start()
    End Sub

    ''' <summary>Runs Act on the next form of type T that opens (a dialog the program shows).</summary>
    Public Sub OnDialog(Of T As Form)(ByVal Act As Action(Of T))
        Dialogs.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) Act(CType(f, T))))
    End Sub

    Private Sub Watcher_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Watcher.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                ' A box answered before its modal loop began stays open: it is closed with its answer kept.
                If f.DialogResult <> DialogResult.None Then f.Close() : Exit Sub
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.Yes)
                Exit Sub
            End If
            Dim i = Dialogs.FindIndex(Function(d) d.Key Is f.GetType() AndAlso f.Visible)
            If i >= 0 Then
                Dim Act = Dialogs(i).Value
                Dialogs.RemoveAt(i)
                Act(f)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>Lets queued events and timers run for a while.</summary>
    Public Sub Pump(Optional ByVal Milliseconds As Integer = 200)
        Dim Until = Now.AddMilliseconds(Milliseconds)
        Do While Now < Until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>A new database file made from the program's schema script, with the extra SQL run after it.</summary>
    Public Function NewDatabase(Optional ByVal ExtraSql As String = "") As String
        Dim Folder = Path.Combine(Path.GetTempPath(), "csdl_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        Dim DBFile = Path.Combine(Folder, "Xa.FENRIMEX")
        File.WriteAllBytes(DBFile, New Byte() {})
        Using cn = DAO.DBEngine.Connect(DBFile), cmd = cn.CreateCommand()
            cmd.CommandText = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Database", "schema.sql")) & ExtraSql
            cmd.ExecuteNonQuery()
        End Using
        Return DBFile
    End Function

    ''' <summary>
    ''' Opens the database with the module state that ConnectDB leaves after a passed licence check
    ''' (DBKey equal to RDBKey); the check itself is not run and no key is made.
    ''' </summary>
    Public Sub OpenBehindCheck(ByVal DBFile As String)
        InitializeValues()
        objDAO_DB = objDAOEngine.OpenDatabase(DBFile, False, False)
        DataBase_FileName = DBFile
        objRanhThuaRS = objDAO_DB.OpenRecordset("Select * From Ranh_Thua_Vg Order By SO_BDDC, SO_THUA", DAO.RecordsetTypeEnum.dbDynaset)
        GetType(modGeoUtils).Assembly.GetType("CSDLDiaChinh.modDatabase").GetField("objLOG_RS", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static) _
            .SetValue(Nothing, objDAO_DB.OpenRecordset("Select * From LOG_BIEN_DONG WHERE FALSE", DAO.RecordsetTypeEnum.dbDynaset))
        Font_ChuSD = New Drawing.Font("Tahoma", 10)
        With objGeoDBConn
            .Location = DBFile
            .Mode = 1
            .Type = "Access.GDatabase"
            .Name = "CSDL_DatDai"
            .Connect()
        End With
        DBKey = "behind-the-licence-check-in-tests"
        RDBKey = DBKey
    End Sub

    ''' <summary>Answers the next file dialog the program shows: types the file name and presses Open/Save.</summary>
    Public Sub OnFileDialog(ByVal FileName As String)
        Dim Flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim DialogForm = GetType(CommonDialog).GetNestedType("DialogForm", Reflection.BindingFlags.NonPublic)
        Dialogs.Add(New KeyValuePair(Of Type, Action(Of Form))(DialogForm,
            Sub(f)
                Dim Dlg = DialogForm.GetField("owner", Flags).GetValue(f)
                CType(GetType(FileDialog).GetField("fileNameComboBox", Flags).GetValue(Dlg), ComboBox).Text = FileName
                CType(GetType(FileDialog).GetField("openSaveButton", Flags).GetValue(Dlg), Button).PerformClick()
            End Sub))
    End Sub
End Module

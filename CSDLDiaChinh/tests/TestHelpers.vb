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
        dbTenXa = Value("SELECT VALUE FROM DB_REF_INFO WHERE REFNAME='XA'")
        dbTenHuyen = Value("SELECT VALUE FROM DB_REF_INFO WHERE REFNAME='HUYEN'")
        dbTenTinh = Value("SELECT VALUE FROM DB_REF_INFO WHERE REFNAME='TINH'")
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

    ''' <summary>The main window behind the licence check with the database's map loaded, as the start leaves it.</summary>
    Public Function OpenMap(ByVal DBFile As String) As frmMapWindow
        Microsoft.Win32.Registry.SetValue(Params_Reg_Path, "GeoDatabase", "")
        Microsoft.Win32.Registry.SetValue(Params_Reg_Path, "NhanThua_Def", "[SO_THUA]([SO_BDDC])" & vbLf & "[TEN_CHU]")
        WatchMessages()
        OpenMap = New frmMapWindow
        OpenMap.Show()
        OpenBehindCheck(DBFile)
        Run(OpenMap, "LoadMapData", True)
        Run(OpenMap, "ActiveFunctions", True)
        Pump(100)
    End Function

    ''' <summary>Calls a method of the object by name, a private one too.</summary>
    Public Function Run(ByVal Target As Object, ByVal Name As String, ParamArray Args() As Object) As Object
        Return Target.GetType().InvokeMember(Name, Reflection.BindingFlags.InvokeMethod Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance, Nothing, Target, Args)
    End Function

    ''' <summary>A private field of the object.</summary>
    Public Function Field(ByVal Target As Object, ByVal Name As String) As Object
        Return Target.GetType().GetField(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Target)
    End Function

    ''' <summary>The event control's sink, which raises its events on the main window.</summary>
    Public Function Sink(ByVal f As frmMapWindow) As Object
        Return Field(GetType(AxHostStandIn.AxHost).GetField("ocx", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f.EventControl1), "sink")
    End Function

    ''' <summary>Raises a mouse event of the event control at a world point, as the map view passes it on.</summary>
    Public Sub Mouse(ByVal f As frmMapWindow, ByVal EventName As String, ByVal X As Double, ByVal Y As Double, Optional ByVal Button As Integer = 1, Optional ByVal Key As Integer = 0)
        Dim wx, wy As Integer
        f.MapView1.WorldToWindow(X, Y, 0, wx, wy)
        CallByName(Sink(f), EventName, CallType.Method, f.MapView1.Dispatch, Button, Key, CDbl(wx), CDbl(wy), 0.0, X, Y, 0.0)
    End Sub

    ''' <summary>A click (down and up) at a world point; Key 2 is Ctrl, Button 2 the right button.</summary>
    Public Sub Click(ByVal f As frmMapWindow, ByVal X As Double, ByVal Y As Double, Optional ByVal Button As Integer = 1, Optional ByVal Key As Integer = 0)
        Mouse(f, "MouseDown", X, Y, Button, Key)
        Mouse(f, "MouseUp", X, Y, Button, Key)
    End Sub

    Public Function Entry(ByVal f As frmMapWindow, ByVal Title As String) As PView.LegendEntryStandIn
        Return f.MapView1.Legend.LegendEntries.Item(Title)
    End Function

    Public Function Box(ByVal X1 As Double, ByVal Y1 As Double, ByVal X2 As Double, ByVal Y2 As Double) As PBasic.PolygonGeometry
        Box = New PBasic.PolygonGeometry
        For Each xy In {(X1, Y1), (X2, Y1), (X2, Y2), (X1, Y2), (X1, Y1)}
            Box.Points.Add(New PBasic.pointClass With {.X = xy.Item1, .Y = xy.Item2})
        Next
    End Function

    ''' <summary>A geometry as a blob literal for SQL.</summary>
    Public Function Sql(ByVal Geometry As Object) As String
        Return "X'" & BitConverter.ToString(PBasic.GeometryBlob.ToBytes(Geometry)).Replace("-", "") & "'"
    End Function

    ''' <summary>The query's first value (Nothing when it gives no row), read through DAO from the program's database or DB.</summary>
    Public Function Value(ByVal Query As String, Optional ByVal DB As DAO.Database = Nothing) As Object
        Dim RS = If(DB, objDAO_DB).OpenRecordset(Query)
        Value = If(RS.EOF, Nothing, RS.Fields(0).Value)
        RS.Close()
    End Function

    ''' <summary>The query's rows, each one's values joined by "|".</summary>
    Public Function Rows(ByVal Query As String, Optional ByVal DB As DAO.Database = Nothing) As String()
        Dim RS = If(DB, objDAO_DB).OpenRecordset(Query), r As New List(Of String)
        Do Until RS.EOF
            r.Add(String.Join("|", Enumerable.Range(0, RS.Fields.Count).Select(Function(i) Convert.ToString(RS.Fields(i).Value))))
            RS.MoveNext()
        Loop
        RS.Close()
        Return r.ToArray()
    End Function
End Module

' Keeps one Access database open for the whole program through DAO, with a PClient geospatial
' connection to the same file, and provides the helpers that repair, query, log to, back up and
' export it. ConnectDB must run first: it opens the file, reads the reference rows, runs
' UpgradeDB, opens the long-lived parcel and log recordsets and connects the geo connection.
' CloseDB undoes this and then gzips the closed file into BAK_UP. The public fields, plus
' objLOG_RS, are the state the other methods share, so logging, pipe queries and exports only work
' between those two calls. objDAOEngine and objGeoDBConn are never assigned in this module, so
' they must already exist before ConnectDB runs. Option Compare Text makes every string comparison
' here ignore case.
Option Compare Text

Imports System.IO
Imports System.IO.Compression
Imports DAO
Imports PClient
Imports PBasic
Imports PView
Imports PCSS
Imports Microsoft.Win32

Module modDatabase

    ''' <summary>
    ''' The pipe helpers treat Status 0 as not connected and return early, while GetGRecoset needs
    ''' Status 1 before it queries.
    ''' </summary>
    Public objGeoDBConn As PClient.Connection
    Public objDAOEngine As DBEngine
    ''' <summary>
    ''' Opened by ConnectDB and closed by CloseDB; UpgradeDB closes it early when the key check
    ''' fails.
    ''' </summary>
    Public objDAO_DB As Database            'BIẾN CSDL
    ''' <summary>
    ''' Dynaset over Ranh_Thua_Vg sorted by SO_BDDC then SO_THUA. It stays open from ConnectDB until
    ''' CloseDB.
    ''' </summary>
    Public objRanhThuaRS As Recordset
    Public dbTenXa As String
    Public dbTenHuyen As String
    Public dbTenTinh As String
    ''' <summary>
    ''' Read from the DBKEY reference row and compared in UpgradeDB against a value built from the
    ''' names and the coordinate range.
    ''' </summary>
    Public DBKey As String
    Public Font_ChuSD As System.Drawing.Font
    ''' <summary>
    ''' Opened with WHERE FALSE, so it holds no rows and is used only to append through
    ''' LOG_BIENDONG.
    ''' </summary>
    Private objLOG_RS As Recordset
    ''' <summary>
    ''' Set before UpgradeDB runs, because the backup paths in CloseDB and the error log path in
    ''' ExceptionHandler are built from this value.
    ''' </summary>
    Public DataBase_FileName As String

    ''' <summary>
    ''' Values passed to a pipe's SpatialOperator by Get_VungLanCan. The literal 3S used in the
    ''' other pipe helpers is the same number as Touches.
    ''' </summary>
    Public Enum SpatialOperators
        EntirelyContains = 1
        EntirelyContainedBy = 2
        Touches = 3
        NotTouches = 4
        IndexIntersect = 5
        Contains = 6
    End Enum

    ''' <summary>
    ''' Hàm kết nối với CSDL.
    ''' Hàm trả về giá trị như sau:
    ''' 0: Thành công
    ''' -1: File CSDL sai cấu trúc
    ''' -2: File path null
    ''' </summary>
    ''' <param name="DBFilePath"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ConnectDB(ByVal DBFilePath As String) As Integer
        ' Returns -2 before anything is opened. Any later exception returns -1 after both
        ' connections are closed, and a message is shown.
        If DBFilePath = "" Then Return -2

        Try
            Dim SQL As String
            Dim objRs As Recordset
            Dim X1, X2, Y1, Y2 As Double
            Dim REFNAME As String

            ' Opened non-exclusive and not read-only, because UpgradeDB alters tables and deletes
            ' rows on every connect.
            objDAO_DB = objDAOEngine.OpenDatabase(DBFilePath, False, False)

            'CONNECTING IO OK ===> NOW BUILDING TABLE
            SQL = "SELECT * FROM DB_REF_INFO"
            objRs = objDAO_DB.OpenRecordset(SQL, RecordsetTypeEnum.dbDynaset)

            ' MoveLast then MoveFirst fully populates the dynaset. This is guarded because moving
            ' in an empty recordset raises an error.
            If Not (objRs.EOF And objRs.BOF) Then
                objRs.MoveLast()
                objRs.MoveFirst()
            End If

            ' Each key is looked up on its own. A missing XA, HUYEN, TINH or DBKEY row leaves the
            ' module field with its value from an earlier connection, and a missing coordinate row
            ' leaves the local at 0.
            objRs.FindFirst("REFNAME='XA'")
            If (Not objRs.NoMatch) Then dbTenXa = FVal(objRs.Fields("VALUE"))

            objRs.FindFirst("REFNAME='HUYEN'")
            If (Not objRs.NoMatch) Then dbTenHuyen = FVal(objRs.Fields("VALUE"))

            objRs.FindFirst("REFNAME='TINH'")
            If (Not objRs.NoMatch) Then dbTenTinh = FVal(objRs.Fields("VALUE"))

            objRs.FindFirst("REFNAME='DBKEY'")
            If (Not objRs.NoMatch) Then DBKey = FVal(objRs.Fields("VALUE"))

            objRs.FindFirst("REFNAME='X1'")
            ' The coordinates are converted to Double. A non-numeric VALUE, or a null one (which
            ' FVal turns into ""), raises and ends ConnectDB with -1.
            If (Not objRs.NoMatch) Then X1 = FVal(objRs.Fields("VALUE"))

            objRs.FindFirst("REFNAME='Y1'")
            If (Not objRs.NoMatch) Then Y1 = FVal(objRs.Fields("VALUE"))

            objRs.FindFirst("REFNAME='X2'")
            If (Not objRs.NoMatch) Then X2 = FVal(objRs.Fields("VALUE"))

            objRs.FindFirst("REFNAME='Y2'")
            If (Not objRs.NoMatch) Then Y2 = FVal(objRs.Fields("VALUE"))

            DataBase_FileName = DBFilePath          'LUU TAM TEN FILE DE SU DUNG CHO CAC HAM CON

            ' Runs before the parcel and log recordsets open, so those recordsets already see the
            ' added columns and the pruned rows.
            UpgradeDB(DBKey, DBFilePath, X1, Y1, X2, Y2)

            objRanhThuaRS = objDAO_DB.OpenRecordset("Select * From Ranh_Thua_Vg Order By SO_BDDC, SO_THUA", _
                                                     RecordsetTypeEnum.dbDynaset)

            If Not (objRanhThuaRS.EOF And objRanhThuaRS.BOF) Then
                objRanhThuaRS.MoveLast()
                objRanhThuaRS.MoveFirst()
            End If

            ' WHERE FALSE returns no rows but keeps the table's field list, which is all AddNew
            ' needs.
            objLOG_RS = objDAO_DB.OpenRecordset("Select * From LOG_BIEN_DONG WHERE FALSE", _
                                                     RecordsetTypeEnum.dbDynaset)


            ' Set font chữ số ÐC
            objRs.FindFirst("REFNAME='FONT_CHUSD'")
            ' A missing FONT_CHUSD row or a null VALUE both fall back to Tahoma at size 10.
            If (objRs.NoMatch) Then
                REFNAME = "Tahoma"
            Else
                REFNAME = FVal(objRs.Fields("VALUE"), "Tahoma")
            End If
            ' An unknown font name only shows a warning and falls back to Tahoma; it does not fail
            ' the connection.
            Try
                Font_ChuSD = New System.Drawing.Font(REFNAME, 10, System.Drawing.FontStyle.Regular)
            Catch
                MsgBox("Font """ & REFNAME & """ không có trong hệ thống.", MsgBoxStyle.Exclamation)
                Font_ChuSD = New System.Drawing.Font("Tahoma", 10, System.Drawing.FontStyle.Regular)
            End Try


            objRs.Close()

            ' The geo connection points at the same file the DAO database opened, so both views
            ' read the same tables.
            With objGeoDBConn
                .Location = DBFilePath
                .Description = "CSDL Đất Đai"
                .Mode = 1
                .Type = "Access.GDatabase"
                .Name = "CSDL_DatDai"
                ' This is the same expression UpgradeDB compares with DBKey, computed again here
                ' from the same inputs and handed to modGeoUtils.
                modGeoUtils.RDBKey = modEncrypt.StringToNDec(dbTenXa & dbTenHuyen & dbTenTinh & modEncrypt.HStr(modEncrypt.GetDBRange(DBFilePath, X1, Y1, X2, Y2), 79), 8, "-", 1.279)
                .Connect()
            End With
            ' The path is written to the registry only after both connections succeed.
            Registry.SetValue(Params_Reg_Path, "GeoDatabase", DataBase_FileName)
            Return 0
        Catch ex As Exception
            ' Each close has its own empty Try because either connection may never have opened
            ' when the failure happened.
            Try
                objGeoDBConn.Disconnect()
            Catch
            End Try
            Try
                objDAO_DB.Close()
            Catch
            End Try
            MsgBox("File CSDL sai cấu trúc.", MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Runs on every connect, so each step must tolerate being repeated. Each ALTER fails
    ''' harmlessly once its column exists, and the cleanup statements then find nothing left to
    ''' change.
    ''' </summary>
    Private Sub UpgradeDB(ByVal DBKey As String, ByVal DBFile As String, ByVal X1 As Double, _
                          ByVal Y1 As Double, ByVal X2 As Double, ByVal Y2 As Double)
        ' On a mismatch the database is closed but the method carries on. The guarded ALTERs then
        ' fail silently, and the first unguarded Execute raises, which ConnectDB reports as -1.
        If (DBKey = modEncrypt.StringToNDec(dbTenXa & dbTenHuyen & dbTenTinh & modEncrypt.HStr(modEncrypt.GetDBRange(DBFile, X1, Y1, X2, Y2), 79), 8, "-", 1.279)) = False Then
            objDAO_DB.Close()
        End If
        Dim DBPath As String
        ' The trailing backslash lets the folder names below be appended directly.
        DBPath = System.IO.Path.GetDirectoryName(DBFile) & "\"
        Try
            ' CreateDirectory does nothing when the folder already exists. The Try only absorbs
            ' other failures, such as a denied path.
            Directory.CreateDirectory(DBPath & "DGN_Files")
        Catch
        End Try
        Try
            Directory.CreateDirectory(DBPath & "HS_SCAN")
        Catch
        End Try
        Try
            Directory.CreateDirectory(DBPath & "Don_KKDK")
        Catch
        End Try
        Try
            Directory.CreateDirectory(DBPath & "BAK_UP")
        Catch
        End Try
        Dim S1, S2 As String
        Dim SArr() As String
        Dim I As Integer
        ' Kiem tra su ton tai cua file *.ABK
        SArr = Directory.GetFiles(DBPath, "*.ABK")
        ' UBound of an empty result is -1, so the loop is skipped. A file of the same name already
        ' in BAK_UP is kept, and the file in the database folder is left where it is.
        For I = 0 To UBound(SArr)
            S1 = SArr(I)
            ' S2 is the same file name inside BAK_UP, built from the folder that already ends in a
            ' backslash.
            S2 = Path.Combine(DBPath & "BAK_UP\", System.IO.Path.GetFileName(S1))
            If Not File.Exists(S2) Then File.Move(S1, S2)
        Next
        'ADD HS_THUADAT_TAM & HS_THUADAT TABLE GCN_QUYET_DINH FIELD 19/02/2010
        Try
            ' Each ALTER sits in its own Try, so a column that already exists skips only that
            ' statement.
            objDAO_DB.Execute("ALTER TABLE HS_THUADAT_TAM ADD COLUMN GCN_QUYET_DINH TEXT(255)")
        Catch
        End Try

        Try
            objDAO_DB.Execute("ALTER TABLE HS_THUADAT ADD COLUMN GCN_QUYET_DINH TEXT(255)")
        Catch
        End Try

        'ADD HS_NHAN_KHAU TABLE Ten_Duong & khu_DC FIELD 19/02/2010 FOR AUTO_TABLE_FIELDS_UPDATE HS_THUADAT
        Try
            objDAO_DB.Execute("ALTER TABLE HS_NHAN_KHAU ADD COLUMN Ten_Duong Text(150)")

        Catch
        End Try
        Try
            objDAO_DB.Execute("ALTER TABLE HS_NHAN_KHAU ADD COLUMN Khu_DC Text(80)")
        Catch
        End Try
        'ADD HS_MaHS_SCAN TABLE NGAY_LAP FIELD 11/04/2012
        Try
            objDAO_DB.Execute("ALTER TABLE HS_MaHS_SCAN ADD COLUMN NGAY_LAP Date")
        Catch
        End Try
        'ADD HS_FILE_SCAN TABLE GOC_XOAY FIELD 07/06/2013
        Try
            objDAO_DB.Execute("ALTER TABLE HS_FILE_SCAN ADD COLUMN GOC_XOAY SHORT")
        Catch
        End Try
        'ADD HS_THUADAT, HS_THUADAT_TAM TAI_SAN_RIENG,ngay 05/02/2014
        Try
            objDAO_DB.Execute("ALTER TABLE HS_THUADAT ADD COLUMN TAI_SAN_RIENG YESNO")
        Catch
        End Try
        Try
            objDAO_DB.Execute("ALTER TABLE HS_THUADAT_TAM ADD COLUMN TAI_SAN_RIENG YESNO")
        Catch
        End Try
        'ADD HS_THUADAT_TAM DIEN_TICH_03 FIELD --21/05/2014
        Try
            objDAO_DB.Execute("ALTER TABLE HS_THUADAT ADD COLUMN DIEN_TICH_03 DOUBLE")
        Catch
        End Try
        Try
            objDAO_DB.Execute("ALTER TABLE HS_THUADAT_TAM ADD COLUMN DIEN_TICH_03 DOUBLE")
        Catch
        End Try


        'SET NULL FOR RANH_THUA_VG.ID_HS_THUADAT IF NOT EXIST IN HS_THUADAT.ID
        objDAO_DB.Execute("UPDATE RANH_THUA_Vg LEFT JOIN HS_THUADAT ON  RANH_THUA_Vg.[ID_HS_THUADAT] = HS_THUADAT.[ID] SET RANH_THUA_Vg.ID_HS_THUADAT = Null WHERE (RANH_THUA_Vg.ID_HS_THUADAT > 0) AND (Not (RANH_THUA_Vg.ID_HS_THUADAT Is Null)) AND (HS_THUADAT.ID Is Null)")
        ' Unlike the HS_THUADAT statement before it, this one has no >0 test, so any non-null link
        ' with no matching temporary row is cleared.
        objDAO_DB.Execute("UPDATE RANH_THUA_Vg LEFT JOIN HS_THUADAT_TAM ON  RANH_THUA_Vg.[ID_HS_THUADAT_TAM] = HS_THUADAT_TAM.[ID] SET RANH_THUA_Vg.ID_HS_THUADAT_TAM = Null WHERE (Not (RANH_THUA_Vg.ID_HS_THUADAT_TAM Is Null)) AND (HS_THUADAT_TAM.ID Is Null)")
        'SET -1 CHO HS_THUADAT SO_TO, SO_THUA CÓ ID KO XUẤT HIỆN TRONG RANH_THUA_Vg
        objDAO_DB.Execute("UPDATE HS_THUADAT LEFT JOIN RANH_THUA_Vg ON HS_THUADAT.ID = RANH_THUA_Vg.ID_HS_THUADAT SET HS_THUADAT.SO_BDDC = -1, HS_THUADAT.SO_THUA = -1 WHERE(RANH_THUA_Vg.ID_HS_THUADAT Is Null)")
        ' Marks with -1/-1 each record row that no boundary row points to. This must follow the
        ' two null-clearing updates, so links just cleared count as unreferenced.
        objDAO_DB.Execute("UPDATE HS_THUADAT_TAM LEFT JOIN RANH_THUA_Vg ON HS_THUADAT_TAM.ID= RANH_THUA_Vg.ID_HS_THUADAT_TAM SET HS_THUADAT_TAM.SO_BDDC = -1, HS_THUADAT_TAM.SO_THUA = -1  WHERE(RANH_THUA_Vg.ID_HS_THUADAT_TAM Is Null)")
        'DELETE RECORD HAVE SO_BDDC =-1 AND SO_THUA=-1 IN HS_THUADAT & HS_THUADAT_TAM
        objDAO_DB.Execute("DELETE * FROM HS_THUADAT WHERE (SO_BDDC=-1) AND (SO_THUA=-1)")
        ' These deletes also remove any row that already held -1/-1. They sit outside Try, so a
        ' failure here ends ConnectDB with -1.
        objDAO_DB.Execute("DELETE * FROM HS_THUADAT_TAM WHERE (SO_BDDC=-1) AND (SO_THUA=-1)")

    End Sub

    ''' <summary>
    ''' The order matters: the geo connection and parcel recordset close, the auto-backup test and
    ''' its log row run while the database is still open, and only then is the file closed and
    ''' copied. On Error Resume Next lets every step run even after an earlier one fails.
    ''' </summary>
    Public Sub CloseDB()
        On Error Resume Next

        Dim BAK_DirStr As String = Path.GetDirectoryName(DataBase_FileName) & "\BAK_UP\"
        Dim FileName As String = Path.GetFileNameWithoutExtension(DataBase_FileName)

        objGeoDBConn.Disconnect()
        objRanhThuaRS.Close()
        ' Must run before objDAO_DB closes because it queries LOG_BIEN_DONG.
        Dim Auto_BK As Boolean = CheckAuto_BK()

        'GHI NHAT KY KHI AUTO back up
        If (Auto_BK) Then
            ' This row has ID_THUABD = 0, so on the next close CheckAuto_BK counts new log rows
            ' from here and the 30-row gap starts again.
            LOG_BIENDONG(0, 0, 0, LOAI_BD.HINH_THE, "Database auto back-up")
        End If

        objLOG_RS.Close()
        objDAO_DB.Close()


        ' Backup the database right here because we need no edit access for the database file when doing the backup.  We don't want  to risk it. 
        If Err.Number = 0 Then
            ' Kill raises when there is no earlier copy, which Resume Next ignores. For a database
            ' named Xa.mdb the copy is BAK_UP\Xa_LastBK.ABK.
            Kill(BAK_DirStr & FileName & "_LastBK.ABK")
            ZipDB(DataBase_FileName, BAK_DirStr & FileName & "_LastBK.ABK")
        End If


        If (Auto_BK) Then
            ' The file is compacted before its timestamped copy is made, and then old copies are
            ' pruned.
            CompressDB(DataBase_FileName)
            ZipDB(DataBase_FileName, BAK_DirStr & FileName & "_" & Now.ToString("yyyyMMddHHmmss") & ".ABK")
            Delete_AutoBKFiles(BAK_DirStr, FileName)
        End If

    End Sub

    ''' <summary>
    ''' Returns True when more than 30 log IDs lie beyond the last row with ID_THUABD = 0. For
    ''' example, Max_01 = 100 and Max_All = 131 gives True, while Max_All = 130 gives False. An
    ''' empty table gives 0 &gt; 30, which is False, and any error also gives False.
    ''' </summary>
    Private Function CheckAuto_BK() As Boolean
        Try
            Dim Max_All As Integer
            Dim Max_01 As Integer
            Dim objRs As Recordset

            objRs = objDAO_DB.OpenRecordset("SELECT MAX(ID) as MaxID FROM LOG_BIEN_DONG WHERE ID_THUABD=0", RecordsetTypeEnum.dbDynaset)
            ' An aggregate query always returns exactly one row, so MoveFirst cannot fail on empty
            ' input here.
            objRs.MoveFirst()
            Max_01 = FVal(objRs.Fields("MaxID"), 0)
            objRs.Close()

            objRs = objDAO_DB.OpenRecordset("SELECT MAX(ID) as MaxID FROM LOG_BIEN_DONG", RecordsetTypeEnum.dbDynaset)
            objRs.MoveFirst()
            Max_All = FVal(objRs.Fields("MaxID"), 0)
            objRs.Close()

            Return (Max_All > Max_01 + 30)
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Files at index 10 and above, in the order FileDateComparer sorts them, are deleted; with 12
    ''' matches, indexes 10 and 11 go. The pattern also matches the _LastBK copy, which counts
    ''' toward the ten, and an error stops the remaining deletes silently.
    ''' </summary>
    Private Sub Delete_AutoBKFiles(ByVal DirStr As String, ByVal FileName As String)
        Try
            Dim Dirs As IO.DirectoryInfo = New IO.DirectoryInfo(DirStr)
            ' Tim tat ca cac file *.ABK trong thu muc
            Dim Files As System.IO.FileInfo() = Dirs.GetFiles(FileName & "_*.ABK")
            ' Sap xep cac file theo thoi gian
            Array.Sort(Files, New FileDateComparer)
            ' Xoa cac file cu tru 10 file moi nhat
            For I As Integer = 10 To UBound(Files)
                Files(I).Delete()
            Next I
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' The file is compacted into a .~CPT copy, the original is renamed to .BAK, the copy is moved
    ''' into place, and the .BAK is deleted. The database must be closed first. A failing step
    ''' silently leaves the files as they stand at that point.
    ''' </summary>
    Public Sub CompressDB(ByVal DBFile As String)
        Try
            objDAOEngine.CompactDatabase(DBFile, DBFile & ".~CPT")
            File.Move(DBFile, DBFile & ".BAK")
            File.Move(DBFile & ".~CPT", DBFile)
            File.Delete(DBFile & ".BAK")
        Catch
        End Try
    End Sub

    ' Gen the compressed file from the source file
    Public Function ZipDB(ByVal srcFile As String, _
                           ByVal zipFile As String) As Boolean
        ' The whole source is read into one buffer the size of the file and written as a single
        ' GZip stream. The source is opened with FileMode.Open alone, which asks for read-write
        ' access, so the database must already be closed.
        Dim DataBuffer() As Byte ' holds the temp data to be zipped 
        Dim SrcBuffer As Integer

        Try
            'Create the SOURCE FILE STREAM & its reader to a file 
            Using SourceFile As New System.IO.FileStream(srcFile, FileMode.Open)
                Using ZipStream As New System.IO.FileStream(zipFile, FileMode.Create)
                    Using Compressor As New GZipStream(ZipStream, CompressionMode.Compress, True)
                        'Make a temp array to hold the data to be zipped 
                        ReDim DataBuffer(0 To SourceFile.Length - 1)

                        'Fill it with data (the original file) 
                        SrcBuffer = SourceFile.Read(DataBuffer, _
                            0, DataBuffer.Length)

                        'Stop if no data was read 
                        If Not SrcBuffer = DataBuffer.Length Then
                            ' A single Read may return fewer bytes than asked for. In that case,
                            ' or on any exception, the function returns False, and the output file
                            ' that FileMode.Create already made is left behind.
                            Return False
                        End If

                        'Close the reader for the source file 
                        SourceFile.Close()

                        'Write the zipped data to the file stream 
                        Compressor.Write(DataBuffer, 0, DataBuffer.Length)

                        'Close the streams 
                        Compressor.Close()
                        ' GZipStream was created with leaveOpen True, so the underlying file
                        ' stream has to be closed separately.
                        ZipStream.Close()

                        ' Shrinks the buffer so the file-sized array is no longer held.
                        ReDim DataBuffer(0)
                    End Using
                End Using
            End Using

            Return True
        Catch Ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns 0 after loading the first GCoordSystem row into DesCS, -1 when the table is empty,
    ''' and -2 on any error.
    ''' </summary>
    Public Function LoadCSFromDB(ByRef DesCS As PCSS.CoordSystem) As Integer
        Dim objRS As GDO.GRecordset
        Dim objRows, RowData() As Object
        Dim I As Integer

        Try
            objRS = objGeoDBConn.Database.OpenRecordset("Select * from GCoordSystem")
            objRS.MoveLast()
            objRS.MoveFirst()
            If Not (objRS.EOF And objRS.BOF) Then
                ReDim RowData(objRS.GFields.Count - 1)
                objRows = objRS.GetRows(1)
                For I = 0 To objRS.GFields.Count - 1
                    RowData(I) = objRows(I, 0)
                Next I
                objRS.Close()
                DesCS.LoadFromGCoordSystemTableRowFormat(RowData)
                Return 0
            End If
            Return -1
        Catch
            Return -2
        End Try
    End Function

    ''' <summary>
    ''' Appends one row to LOG_BIEN_DONG through objLOG_RS, so ConnectDB must have run and CloseDB
    ''' not yet.
    ''' </summary>
    Public Sub LOG_BIENDONG(ByVal IDTHUA As Integer, ByVal SoTo As Integer, ByVal SoThua As Integer, _
                            ByVal LoaiBD As LOAI_BD, ByVal NoiDung As String)

        Try
            ' Text over 250 characters becomes its first 247 plus "...", exactly 250. For example,
            ' 300 characters become 250.
            If (NoiDung.Length > 250) Then NoiDung = NoiDung.Substring(0, 247) & "..."
            objLOG_RS.AddNew()
            objLOG_RS.Fields("ID_THUABD").Value = IDTHUA
            objLOG_RS.Fields("SO_BDDC").Value = SoTo
            objLOG_RS.Fields("SO_THUA").Value = SoThua
            objLOG_RS.Fields("LOAI_BD").Value = LoaiBD
            objLOG_RS.Fields("NOI_DUNG").Value = NoiDung
            objLOG_RS.Fields("THOI_GIAN").Value = Now()
            objLOG_RS.Update(UpdateTypeEnum.dbUpdateRegular, False)

        Catch ex As Exception
            ' LogOnly is True, so a failed log write never closes the program. CancelUpdate then
            ' drops the pending AddNew so the next call can start a new row.
            ExceptionHandler(ex, True)
            Try
                objLOG_RS.CancelUpdate(UpdateTypeEnum.dbUpdateRegular)
            Catch
            End Try
        End Try
    End Sub


    'Get field value
    ''' <summary>
    ''' Trả lại giá trị của Field nếu không null
    ''' Ngược lại trả về mặc định DefValue
    ''' </summary>
    ''' <param name="objField"></param>
    ''' <param name="DefValue"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function FVal(ByVal objField, ByVal DefValue) As Object
        ' The untyped parameters are late-bound, so this works for both DAO Field and GDO GField
        ' objects, which the module passes in.
        If (IsDBNull(objField.Value)) Then
            Return DefValue
        Else
            Return objField.Value
        End If
    End Function

    ''' <summary>
    ''' Trả lại giá trị của Field nếu không null
    ''' Ngược lại trả về mặc định là chuỗi rỗng ""
    ''' </summary>
    ''' <param name="objField"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function FVal(ByVal objField) As Object
        ' The "" default suits string use. Assigning the result of a null field to a numeric
        ' variable raises instead.
        If (IsDBNull(objField.Value)) Then
            Return ""
        Else
            Return objField.Value
        End If
    End Function

    ''' <summary>
    ''' An empty string, or DBNull (whose ToString is ""), stores Null. Long fields go through CInt,
    ''' which rounds halves to even ("2.5" gives 2, "3.7" gives 4), and Double fields go through
    ''' CDbl. A Nothing Value raises on ToString.
    ''' </summary>
    Public Sub Set_DBField(ByVal objField As DAO.Field, ByVal Value As Object)
        If (Value.ToString() = "") Then
            objField.Value = DBNull.Value
        Else
            Select Case objField.Type
                Case DataTypeEnum.dbLong
                    objField.Value = CInt(Value)
                Case DataTypeEnum.dbDouble
                    objField.Value = CDbl(Value)
                Case Else
                    objField.Value = Value
            End Select
        End If
    End Sub

    ''' <summary>
    ''' CẬP NHẬT TÊN CHỦ LÂN CẬN CHO CÁC THỬA RANH_THUA_VG
    ''' Lưu ý, hàm này cần thay đổi vì nó thực thi toàn bộ CSDL nếu CSDL tác nghiệp lớn như Cà Mau thì sẽ TREO MÁY
    ''' </summary>
    ''' <param name="objZoneGeometry"></param>
    ''' <param name="isGeometryData"></param>
    ''' <remarks></remarks>
    Public Sub CapNhat_ChuLanCan(ByVal objZoneGeometry As Object, Optional ByVal isGeometryData As Boolean = True)

        ' Selects parcels (LANDTYPE = 0) that meet the zone under operator 3 and recomputes
        ' TEN_CHU_LAN_CAN for each. Nothing happens when the geo connection's Status is 0.
        Try
            Dim objRS As GDO.GRecordset
            Dim objPipe As OriginatingPipe
            Dim objGeoBlob As Object
            Dim TenChuLC As String = ""

            objPipe = Nothing
            If (objGeoDBConn.Status = 0) Then Exit Sub

            If (isGeometryData) Then
                ' When isGeometryData is False the caller has already supplied the storage form,
                ' and it is used unchanged as the spatial filter.
                objStorage_Service.GeometryToStorage(objZoneGeometry, objGeoBlob)
            Else
                objGeoBlob = objZoneGeometry
            End If

            objGeoDBConn.CreateOriginatingPipe(objPipe)

            With objPipe
                .Filter = "(LANDTYPE=0)"           '20031126
                .SpatialFilter = objGeoBlob
                .SpatialOperator = 3S
                .GeometryFieldName = "Geometry"
                .Table = "Ranh_Thua_Vg"
                objRS = .OutputRecordset
            End With

            'SET flag FIELD
            If Not (objRS.EOF And objRS.BOF) Then
                objRS.MoveLast()
                objRS.MoveFirst()
                While Not objRS.EOF
                    ' Each record opens a second pipe inside TenChu_LanCan, so the cost is one
                    ' neighbour query per selected parcel.
                    TenChuLC = TenChu_LanCan(objRS.GFields("Geometry").Value, objRS.GFields("ID").Value)
                    objRS.Edit()
                    ' An empty name list is stored as Null rather than "".
                    If (TenChuLC <> "") Then
                        objRS.GFields("TEN_CHU_LAN_CAN").Value = TenChuLC
                    Else
                        objRS.GFields("TEN_CHU_LAN_CAN").Value = DBNull.Value
                    End If
                    objRS.Update()
                    objRS.MoveNext()
                End While
            End If
            objRS.Close()
        Catch ex As Exception
            ExceptionHandler(ex, False)
        End Try
    End Sub

    ''' <summary>
    ''' Concatenates the trimmed TEN_CHU of every other parcel meeting the given geometry, each
    ''' followed by a comma; owners "An" and "Binh" give "An,Binh,". It returns "" when not
    ''' connected or on error, after a message naming the parcel ID.
    ''' </summary>
    Public Function TenChu_LanCan(ByVal objGeoBlob As Object, ByVal ThuaID As Integer) As String
        Try
            Dim objRS As GDO.GRecordset
            Dim objPipe As OriginatingPipe
            Dim TenChuLC As String = ""
            Dim s As String

            objPipe = Nothing
            If (objGeoDBConn.Status = 0) Then
                TenChu_LanCan = ""
                Exit Function
            End If

            objGeoDBConn.CreateOriginatingPipe(objPipe)

            With objPipe
                ' The ID test keeps the parcel itself out of its own neighbour list.
                .Filter = "(LANDTYPE=0) AND (ID<>" & ThuaID.ToString() & ")" 'LANDTYPE=0 la THUA DAT
                .SpatialFilter = objGeoBlob
                .SpatialOperator = 3S
                .GeometryFieldName = "Geometry"
                .Table = "Ranh_Thua_Vg"
                objRS = .OutputRecordset
            End With

            If Not (objRS.EOF And objRS.BOF) Then
                objRS.MoveLast()
                objRS.MoveFirst()
                While Not objRS.EOF
                    s = FVal(objRS.GFields("TEN_CHU")).Trim
                    If (s <> "") Then TenChuLC &= s & ","
                    objRS.MoveNext()
                End While
            End If
            objRS.Close()

            TenChu_LanCan = TenChuLC
        Catch ex As Exception
            MsgBox("Lỗi tại thửa ID=" & ThuaID.ToString())

            ExceptionHandler(ex, False)
            TenChu_LanCan = ""
        End Try
    End Function

    ''' <summary>
    ''' UPDATE THÔNG TIN TEN VA TEN CHU LAN CAN, DT_VP_LOGIOI, DT_VP_THUYGIOI CUA TAT CA HS_THUADAT
    ''' </summary>
    ''' <param name="ActiveForm"></param>
    ''' <remarks></remarks>
    Public Sub Database_reBuild(ByRef ActiveForm As Form)
        ' objRS is declared outside the Try so the handler can still report the ID of the record
        ' being processed when the error hit.
        Dim objRS As GDO.GRecordset = Nothing
        Try
            Dim objPipe As OriginatingPipe
            Dim objGeoBlob As Object
            Dim TenChuLC As String = ""
            Dim DT_VP_LG, DT_VP_TG As Double
            Dim frmMsg As frmWaiting

            objPipe = Nothing
            If (objGeoDBConn.Status = 0) Then Exit Sub

            objGeoDBConn.CreateOriginatingPipe(objPipe)

            With objPipe
                .Filter = "(LANDTYPE=0)"           '20031126
                .GeometryFieldName = "Geometry"
                .Table = "Ranh_Thua_Vg"
                ' No spatial filter is set, so every parcel with LANDTYPE = 0 in Ranh_Thua_Vg is
                ' processed.
                objRS = .OutputRecordset
            End With

            If Not (objRS.EOF And objRS.BOF) Then
                objRS.MoveLast()
                objRS.MoveFirst()

                frmMsg = New frmWaiting() ' Khai Bao Form Wait Message

                frmMsg.SetProgress_MaxVal(objRS.RecordCount)
                frmMsg.ShowMe(ActiveForm, True, True)
                While Not objRS.EOF
                    frmMsg.IncProgress()
                    ' Stopping leaves the remaining parcels unchanged. Rows already written stay
                    ' updated.
                    If (frmMsg.StopRequested) Then Exit While


                    TenChuLC = TenChu_LanCan(objRS.GFields("Geometry").Value, objRS.GFields("ID").Value)

                    'GET DT_VG_LOGIOI
                    objStorage_Service.GetGeometry(objRS.GFields("Geometry"), objGeoBlob)
                    ' The same geometry object is passed ByRef to both calls, so the second
                    ' overlap is computed on whatever the first call left in it. DIEN_TICH_BD
                    ' below is also measured on that object.
                    DT_VP_LG = DTVP_LoGioi(objGeoBlob, "LO_GIOI_VG")
                    DT_VP_TG = DTVP_LoGioi(objGeoBlob, "THUY_GIOI_VG")

                    objRS.Edit()
                    If (TenChuLC <> "") Then
                        objRS.GFields("TEN_CHU_LAN_CAN").Value = TenChuLC
                    Else
                        objRS.GFields("TEN_CHU_LAN_CAN").Value = DBNull.Value
                    End If

                    objRS.GFields("DT_VP_LOGIOI").Value = DT_VP_LG
                    objRS.GFields("DT_VP_THUYGIOI").Value = DT_VP_TG
                    objRS.GFields("DIEN_TICH_BD").Value = GeometryArea(objGeoBlob)


                    ' The geometry field is written back only when either overlap exceeds 0.01. An
                    ' overlap of 0.005, for example, leaves the stored shape unchanged while the
                    ' areas are still saved.
                    If (DT_VP_LG > 0.01) Or (DT_VP_TG > 0.01) Then
                        objStorage_Service.SetGeometry(objRS.GFields("Geometry"), objGeoBlob)
                    End If
                    objRS.Update()
                    objRS.MoveNext()
                End While
                frmMsg.Close()
            End If
            objRS.Close()

        Catch ex As Exception
            Try
                ' The inner Try covers the case where objRS was never assigned or has no current
                ' record.
                MsgBox("Lỗi tại thửa ID=" & objRS.GFields("ID").Value.ToString())
            Catch

            End Try
            ExceptionHandler(ex, False)
        End Try
    End Sub

    Public Function Trung_ToThua(ByVal SoTo As Integer, ByVal SoThua As Integer, ByVal exIDs As String, ByVal LandType As Integer) As Boolean
        ' Sheet or parcel numbers of zero or below count as no duplicate, and no query is run.
        If ((SoTo <= 0) Or (SoThua <= 0)) Then Return False
        Dim objRS As Recordset
        If (LandType = 0) Then
            ' exIDs is pasted into NOT IN ( ) as given, so it must be a comma list with at least
            ' one ID. For example, 5, 12 and "7,9" give WHERE (SO_BDDC=5)AND(SO_THUA=12)AND([ID]
            ' NOT IN (7,9)).
            objRS = objDAO_DB.OpenRecordset("SELECT ID FROM RANH_THUA_Vg WHERE (SO_BDDC=" & SoTo.ToString() & ")AND(SO_THUA=" & SoThua.ToString() & ")AND([ID] NOT IN (" + exIDs.ToString() + "))", RecordsetTypeEnum.dbDynaset)
        Else
            ' For a non-zero LandType, only rows of a different LANDTYPE count as duplicates.
            objRS = objDAO_DB.OpenRecordset("SELECT ID FROM RANH_THUA_Vg WHERE (LANDTYPE<>" & LandType.ToString() & ")AND(SO_BDDC=" & SoTo.ToString() & ")AND(SO_THUA=" & SoThua.ToString() & ")AND([ID] NOT IN (" + exIDs.ToString() + "))", RecordsetTypeEnum.dbDynaset)
        End If
        If Not (objRS.EOF And objRS.BOF) Then
            objRS.Close()
            Return True
        Else
            objRS.Close()
            Return False
        End If
    End Function

    ''' <summary>
    ''' HÀM TÌM DT_VP CỦA MỘT RANH_THUA TRONG MỘT VÙNG LOGIOI
    ''' </summary>
    ''' <param name="objZoneGeometry"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DTVP_LoGioi(ByRef objZoneGeometry As Object, ByVal LoGioi_TableName As String) As Double
        ' Sums the overlap areas between the zone and each feature of the given layer that meets
        ' it under operator 3. It returns 0 when not connected, when nothing matches, or after
        ' logging an error.
        Try
            Dim RS_overlap, ZLayerRs As GDO.GRecordset
            Dim objPipe As OriginatingPipe
            Dim objGeoBlob, objSubGeoBlob As Object
            Dim OverLapArea As Double = 0

            objPipe = Nothing
            If (objGeoDBConn.Status = 0) Then Return 0

            objStorage_Service.GeometryToStorage(objZoneGeometry, objGeoBlob)

            objGeoDBConn.CreateOriginatingPipe(objPipe)

            With objPipe
                .SpatialFilter = objGeoBlob
                .SpatialOperator = 3S
                .GeometryFieldName = "Geometry"
                .Table = LoGioi_TableName
                ZLayerRs = .OutputRecordset
            End With

            If Not (ZLayerRs.EOF And ZLayerRs.BOF) Then
                ' Get_OverlapZones yields one row per overlap with the shape in OL_Geometry. Each
                ' piece also goes to Add_IntersecPoints with the zone geometry, which arrived
                ' ByRef.
                RS_overlap = Get_OverlapZones(objZoneGeometry, ZLayerRs, "Geometry")

                If Not (RS_overlap.EOF And RS_overlap.BOF) Then
                    RS_overlap.MoveLast()
                    RS_overlap.MoveFirst()

                    While Not RS_overlap.EOF
                        objStorage_Service.GetGeometry(RS_overlap.GFields("OL_Geometry"), objSubGeoBlob)
                        OverLapArea += GeometryArea(objSubGeoBlob)
                        Add_IntersecPoints(objSubGeoBlob, objZoneGeometry)
                        RS_overlap.MoveNext()
                    End While
                End If
                RS_overlap.Close()
            End If
            ZLayerRs.Close()
            Return OverLapArea
        Catch ex As Exception
            ExceptionHandler(ex, False)
            Return 0
        End Try
    End Function

    Public Function GetGRecoset(ByVal SQLStr As String) As GDO.GRecordset
        If (objGeoDBConn.Status = 1) Then
            ' Callers get Nothing whenever Status is not 1, so they must test the result before
            ' using it.
            Return objGeoDBConn.Database.OpenRecordset(SQLStr, CShort(DAO.RecordsetTypeEnum.dbDynaset))
        Else
            Return Nothing
        End If
    End Function

    Public Function Get_VungLanCan(ByVal objPoly As PolygonGeometry, ByVal FilterStr As String, _
                                    ByVal GeoFieldName As String, ByVal ThuaTable As String, ByVal SptOper As SpatialOperators) As GDO.GRecordset
        Dim opPipe As OriginatingPipe = Nothing
        Dim objGeoBlob As Byte() = Nothing '' for binary

        'Format the Spatial filter to be used by the query. This code is specific to storage that saves in binary format
        objStorage_Service.GeometryToStorage(CObj(objPoly), objGeoBlob) 'Returns GEOMETRY in BLOB Format

        ' Unlike the other pipe helpers, this one does not check Status, and the caller picks the
        ' operator from SpatialOperators.
        objGeoDBConn.CreateOriginatingPipe(opPipe) 'create a pipe 
        With opPipe
            .GeometryFieldName = GeoFieldName
            .Table = ThuaTable
            .Filter = FilterStr

            .SpatialFilter = objGeoBlob
            .SpatialOperator = SptOper
        End With

        Return opPipe.OutputRecordset

    End Function


    Public Sub ExceptionHandler(ByVal ex As Exception, Optional ByVal LogOnly As Boolean = False)
        ' The report goes to ErrorLogFile.log in the database's folder; AppendAllText creates that
        ' file if it is missing.
        Dim Message As String = "ERROR AT " & Now & vbCrLf & _
        "[DatabaseFile]" & vbCrLf & DataBase_FileName & vbCrLf & _
        "[Message]" & vbCrLf & ex.Message & vbCrLf & _
        "[StackTrace]" & vbCrLf & ex.StackTrace & vbCrLf & _
        "[TargetSite]" & vbCrLf & ex.TargetSite.ToString & vbCrLf & _
        "[HelpLink]" & vbCrLf & ex.HelpLink & vbCrLf & _
        "[Source]" & vbCrLf & ex.Source & vbCrLf & _
        ";==============================================" & vbCrLf

        Dim Path As String = System.IO.Path.GetDirectoryName(DataBase_FileName) & "\ErrorLogFile.log"
        File.AppendAllText(Path, Message)

        ' With LogOnly False the user sees the report and the whole application exits.
        If Not LogOnly Then
            MsgBox(Message & "CHƯƠNG TRÌNH SẼ THOÁT HẲN.", MsgBoxStyle.Critical, "Có Lỗi Do Thao Tác Không Đúng Qui Trình")
            Windows.Forms.Application.Exit()
        End If

    End Sub

    Public Sub exportExcel(ByVal objRS As Recordset, ByVal FieldTitles As String, Optional ByVal SheetName As String = "Thống Kê")
        Dim bAddTitles As Boolean
        Dim SArr() As String
        Dim I As Integer
        ' An empty FieldTitles means the recordset's field names are used as the header row.
        bAddTitles = (FieldTitles <> "")
        Try


            'Create XL App

            Dim xlApp As Object
            Dim xlBook As Object
            Dim xlSheet As Object
            ' Excel is driven late-bound and made visible before filling. On any error Excel stays
            ' open with whatever was written.
            xlApp = CreateObject("Excel.Application")

            'Create WorkSheet
            xlBook = xlApp.Workbooks.Add()
            xlApp.Visible = True
            xlSheet = xlBook.Worksheets(1)
            ' Longer names are cut to 31 characters, the most a worksheet name may have.
            If SheetName.Length > 31 Then SheetName = SheetName.Substring(0, 31)
            xlSheet.name = SheetName

            'Here, resume data entry
            If Not (objRS.EOF And objRS.BOF) Then
                objRS.MoveFirst()
                ' Data starts at row 2 so row 1 is free for the header. MoveFirst makes the copy
                ' start from the first record.
                xlSheet.Range("A2").CopyFromRecordset(objRS)
            End If

            If bAddTitles Then
                'Insert Titles First
                SArr = FieldTitles.Split(",")
                For I = 0 To SArr.Length - 1
                    xlSheet.cells(1, I + 1).value = SArr(I)
                Next
            End If

            'Entire column will now be formatted to autofit
            xlSheet.Cells.EntireColumn.AutoFit()
            xlSheet.Cells.EntireRow.AutoFit()
            For I = 1 To objRS.Fields.Count
                ' Runs after AutoFit, so each data column's fitted width is capped at 50.
                ' Field-name headers are written afterwards and are not part of that fit.
                If (xlSheet.Columns(I).ColumnWidth > 50) Then
                    xlSheet.Columns(I).ColumnWidth = 50
                End If
                If (bAddTitles = False) Then
                    xlSheet.cells(1, I).value = objRS.Fields(I - 1).Name
                End If
            Next I
            xlSheet.Range("1:1").Font.Bold = True
            xlSheet.Range("1:1").HorizontalAlignment = -4108 '-4108 ~ xlCenter

            'DELETE SHEETS FROM 2 AND MORE
            While (xlBook.Worksheets.Count > 1)
                ' Sheets are deleted from the last one down until only the filled sheet is left.
                xlBook.Worksheets(xlBook.Worksheets.Count).Delete()
            End While
            xlBook.Activate()
            ' Select the first cell of the worksheet
            xlSheet.Range("A1").Select()

        Catch
            MsgBox("Có lỗi khi xuất dữ liệu sang Excel", MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Public Sub ChuyenHSDK_Sang_XUAT_GCN(ByVal FilterStr As String)


        ' The filter is wrapped in parentheses so it binds as one term; an empty filter selects
        ' every row.
        If (FilterStr <> "") Then
            FilterStr = "(" + FilterStr + ")"
        Else
            FilterStr = "(TRUE)"
        End If
        Dim SQLStr As String = "SELECT HSTD.SO_BDDC, HSTD.SO_THUA, HSTD.Tong_DT, HSTD.MDSD_01, " & _
                " DM_LD1.LOAI_DAT_GCN_UNICODE AS TEN_MDSD1, HSTD.DIEN_TICH_01, HSTD.THOI_HAN_01, " & _
                " HSTD.NGUON_GOC_01, DM_NG1.NGUON_GOC_GCN AS TEN_NG1, HSTD.MDSD_02, " & _
                " DM_LD2.LOAI_DAT_GCN_UNICODE AS TEN_MDSD2, HSTD.DIEN_TICH_02, HSTD.THOI_HAN_02, " & _
                " HSTD.NGUON_GOC_02, DM_NG2.NGUON_GOC_GCN AS TEN_NG2, HSTD.SH_HO_GD, HSTD.SO_HO_SO, " & _
                " HSTD.MA_VACH, HSTD.XU_DONG, HSTD.GCN_SO_VAO_SO, NK1.CMND AS CMND1, NK1.HoTen AS HoTen1, " & _
                " NK1.GioiTinh AS GioiTinh1, NK1.NgaySinh AS NgaySinh1, [NK1].[SoNha] & ', ' & [NK1].[Xa] & ', ' & [NK1].[Huyen] & ', ' " & _
                " & [NK1].[Tinh] AS DiaChi1, NK2.CMND AS CMND2, NK2.HoTen AS HoTen2, NK2.GioiTinh AS GioiTinh2, " & _
                " NK2.NgaySinh AS NgaySinh2, [NK2].[SoNha] & ', ' & [NK2].[Xa] & ', ' & [NK2].[Huyen] & ', ' & [NK2].[Tinh] AS DiaChi2, " & _
                " RT.DT_VP_LOGIOI, RT.DT_VP_THUYGIOI, [DM_LD1].[MA_GCN] & IIf([DM_LD2].[MA_GCN] Is Null,'', " & _
                " '+' & [DM_LD2].[MA_GCN]) AS KH_LD FROM ((((((HS_THUADAT AS HSTD LEFT JOIN HS_NHAN_KHAU AS " & _
                " NK1 ON HSTD.ID_CHUSD_01 = NK1.ID) LEFT JOIN HS_NHAN_KHAU AS NK2 ON HSTD.ID_CHUSD_02 = NK2.ID) " & _
                " LEFT JOIN DM_LOAI_DAT AS DM_LD1 ON HSTD.MDSD_01 = DM_LD1.MA) LEFT JOIN DM_LOAI_DAT AS DM_LD2 ON " & _
                " HSTD.MDSD_02 = DM_LD2.MA) LEFT JOIN DM_NGUON_GOC_DAT AS DM_NG1 ON HSTD.NGUON_GOC_01 = " & _
                " DM_NG1.NGUON_GOC_NHAP) LEFT JOIN DM_NGUON_GOC_DAT AS DM_NG2 ON HSTD.NGUON_GOC_02 = DM_NG2.NGUON_GOC_NHAP) " & _
                " LEFT JOIN RANH_THUA_Vg AS RT ON (HSTD.SO_THUA = RT.SO_THUA) AND (HSTD.SO_BDDC = RT.SO_BDDC) " & _
                " WHERE " & FilterStr
        ' The LEFT JOIN to Ranh_Thua_Vg matches on sheet and parcel number, so a parcel with
        ' several boundary rows yields several result rows and several XUAT_GCN records.
        Dim objRS1 As Recordset = objDAO_DB.OpenRecordset(SQLStr, RecordsetTypeEnum.dbDynaset)

        If Not (objRS1.EOF And objRS1.BOF) Then
            objRS1.MoveLast()
            objRS1.MoveFirst()

            ' WHERE FALSE opens XUAT_GCN for appending only; rows already there are kept.
            Dim objRS2 As Recordset = objDAO_DB.OpenRecordset("SELECT * FROM XUAT_GCN WHERE FALSE", RecordsetTypeEnum.dbDynaset)
            While Not objRS1.EOF

                With objRS2
                    Dim S As String
                    .AddNew()
                    .Fields("SO_BDDC").Value = FVal(objRS1.Fields("SO_BDDC"), DBNull.Value)
                    .Fields("SO_THUA").Value = FVal(objRS1.Fields("SO_THUA"), DBNull.Value)
                    S = FVal(objRS1.Fields("XU_DONG"))
                    .Fields("DC_THUA").Value = IIf(S <> "", S & ", ", "") & dbTenXa & ", " & dbTenHuyen & ", " & dbTenTinh

                    ' "#0.0" keeps one decimal and the comma replace gives a comma separator
                    ' whatever the culture, so 1234.56 becomes "1234,6". The same text is then
                    ' spelled out by SoRaChu.
                    .Fields("TDT_SO").Value = CDbl(FVal(objRS1.Fields("TONG_DT"), 0.0)).ToString("#0.0").Replace(".", ",")
                    .Fields("TDT_CHU").Value = SoRaChu(CDbl(FVal(objRS1.Fields("TONG_DT"), 0.0)).ToString("#0.0").Replace(".", ","))

                    .Fields("HT1").Value = FVal(objRS1.Fields("MDSD_01"), DBNull.Value)
                    S = CDbl(FVal(objRS1.Fields("DIEN_TICH_01"), 0.0)).ToString("#0.0").Replace(".", ",")
                    ' An area that formats to "0,0", including a null one, is stored as Null.
                    .Fields("DT1").Value = IIf(S <> "0,0", S, DBNull.Value)
                    S = FVal(objRS1.Fields("THOI_HAN_01"))
                    .Fields("TH1").Value = IIf(S = "", DBNull.Value, IIf(S = "Lâu dài", "Lâu dài", "Đến ngày " & S))
                    .Fields("MUCDICH_SD1").Value = FVal(objRS1.Fields("TEN_MDSD1"), DBNull.Value)
                    .Fields("NGUON_GOC1").Value = FVal(objRS1.Fields("TEN_NG1"), DBNull.Value)

                    .Fields("HT2").Value = FVal(objRS1.Fields("MDSD_02"), DBNull.Value)
                    S = CDbl(FVal(objRS1.Fields("DIEN_TICH_02"), 0.0)).ToString("#0.0").Replace(".", ",")
                    .Fields("DT2").Value = IIf(S <> "0,0", S, DBNull.Value)
                    S = FVal(objRS1.Fields("THOI_HAN_02"))
                    .Fields("TH2").Value = IIf(S = "", DBNull.Value, IIf(S = "Lâu dài", S, "Đến ngày " & S))
                    .Fields("MUCDICH_SD2").Value = FVal(objRS1.Fields("TEN_MDSD2"), DBNull.Value)
                    .Fields("NGUON_GOC2").Value = FVal(objRS1.Fields("TEN_NG2"), DBNull.Value)

                    .Fields("KH_LOAIDAT_GCN").Value = FVal(objRS1.Fields("KH_LD"), DBNull.Value)

                    S = FVal(objRS1.Fields("GIOITINH1"))
                    ' A household record gives the household title. A gender other than Nam or Nữ
                    ' gives "".
                    If (FVal(objRS1.Fields("SH_HO_GD"), False)) Then
                        S = IIf(S = "Nam", "Hộ ông", IIf(S = "Nữ", "Hộ bà", ""))
                    Else
                        S = IIf(S = "Nam", "Ông", IIf(S = "Nữ", "Bà", ""))
                    End If
                    .Fields("CHUC_DANH_CHU").Value = S
                    .Fields("TEN_CHU").Value = FVal(objRS1.Fields("HOTEN1"), DBNull.Value)
                    ' A missing birth date becomes eight spaces instead of Null.
                    .Fields("NS_CHU").Value = FVal(objRS1.Fields("NGAYSINH1"), "        ")
                    .Fields("CMND_CHU").Value = FVal(objRS1.Fields("CMND1"), DBNull.Value)
                    S = FVal(objRS1.Fields("DIACHI1"))
                    ' Access's & treats Null as empty, so an owner with no address parts, or with
                    ' no owner row at all, yields ", , , ", which is stored as Null.
                    .Fields("DIACHI_CHU").Value = IIf(S = ", , , ", DBNull.Value, S)

                    S = FVal(objRS1.Fields("GIOITINH2"))
                    .Fields("CHUC_DANH_VC").Value = IIf(S = "Nam", "Ông", IIf(S = "Nữ", "Bà", ""))
                    .Fields("TEN_VO_CHONG").Value = FVal(objRS1.Fields("HOTEN2"), DBNull.Value)
                    .Fields("NS_VOCHONG").Value = FVal(objRS1.Fields("NGAYSINH2"), "        ")
                    .Fields("CMND_VC").Value = FVal(objRS1.Fields("CMND2"), DBNull.Value)
                    S = FVal(objRS1.Fields("DIACHI2"))
                    .Fields("DC_VOCHONG").Value = IIf(S = ", , , ", DBNull.Value, S)

                    .Fields("SOVAOSO").Value = FVal(objRS1.Fields("GCN_SO_VAO_SO"), DBNull.Value)

                    .Fields("MA_VACH").Value = FVal(objRS1.Fields("MA_VACH"), DBNull.Value)

                    S = CDbl(FVal(objRS1.Fields("DT_VP_LOGIOI"), 0.0)).ToString("#0.0").Replace(".", ",")
                    .Fields("DT_LOGIOI_DUONG").Value = IIf(S <> "0,0", S, DBNull.Value)
                    S = CDbl(FVal(objRS1.Fields("DT_VP_THUYGIOI"), 0.0)).ToString("#0.0").Replace(".", ",")
                    .Fields("DT_LOGIOI_SONG").Value = IIf(S <> "0,0", S, DBNull.Value)

                    .Update(UpdateTypeEnum.dbUpdateRegular, False)
                End With
                objRS1.MoveNext()
            End While

            objRS2.Close()
        End If

        objRS1.Close()

    End Sub

    Public Function DiaChi_NhanKhau(ByVal objNhanKhau_RS As Recordset) As String
        ' For example, SoNha "12", Ten_Duong "" and Khu_DC "K3" give "12  K3", then "12 K3" after
        ' the replace, and the result is "12 K3, " followed by commune, district and province.
        Dim S As String = FVal(objNhanKhau_RS.Fields("Xa")) & ", " & FVal(objNhanKhau_RS.Fields("Huyen")) & ", " & FVal(objNhanKhau_RS.Fields("Tinh"))
        Dim s1 As String = FVal(objNhanKhau_RS.Fields("SoNha")) & " " & FVal(objNhanKhau_RS.Fields("Ten_Duong")) & " " & FVal(objNhanKhau_RS.Fields("Khu_DC"))
        s1 = s1.Replace("  ", " ")
        s1 = s1.Trim()
        If s1 <> "" Then S = s1 & ", " & S
        Return S
    End Function

    Public Function VN2Date(ByVal S As String) As Object
        Dim SArr() As String
        SArr = S.Split("/")
        If (UBound(SArr) = 2) Then
            Try
                ' Two-digit years below 30 become 20xx and the rest 19xx, so "5/3/29" reads as
                ' 2029 and "5/3/30" as 1930. A non-numeric year makes CInt raise, which also gives
                ' Nothing.
                If (SArr(2).Length = 2) Then        ' year has only last 2 digits
                    If (CInt(SArr(2)) < 30) Then
                        SArr(2) = "20" & SArr(2)
                    Else
                        SArr(2) = "19" & SArr(2)
                    End If
                End If
                ' The input is DD/MM/YYYY and is reordered to MM/DD/YYYY. A bad date, or input
                ' without exactly three parts, gives Nothing.
                Return Date.Parse(SArr(1) & "/" & SArr(0) & "/" & SArr(2), System.Globalization.CultureInfo.InvariantCulture)    'MM/DD/YYYY
            Catch
                Return Nothing
            End Try
        End If
    End Function

    ''' <summary>
    ''' Spells out an area in Vietnamese words ending in "mét vuông". NumStr must use a comma as the
    ''' decimal separator, as ChuyenHSDK_Sang_XUAT_GCN produces it.
    ''' </summary>
    Public Function SoRaChu(ByVal NumStr As String) As String
        If (NumStr = "") Then Return "không mét vuông"

        'Buoc 0:  Khai bao cac bien
        Static ArrChu(9) As String
        Dim Donvi As String = "phẩy"
        Dim DVPhu As String = "mét vuông" ' Don vi phu
        Dim tram As Integer, chuc As Integer, dvi As Integer
        ' Doan 1: Hoi rong hay gia tri 0
        Static Rong As String ' chuoi rong
        Static Dem As Integer
        ' kiem tra xem do la ty trieu ngan tram don vi hay ngan ty trieu ngan
        Dim Bang As Integer
        ' Bien luu cac gia tri cua ty trieu vv..


        'Buoc 1: Khai bao cac bien
        ArrChu(0) = "không"
        ArrChu(1) = "một"
        ArrChu(2) = "hai"
        ArrChu(3) = "ba"
        ArrChu(4) = "bốn"
        ArrChu(5) = "năm"
        ArrChu(6) = "sáu"
        ArrChu(7) = "bảy"
        ArrChu(8) = "tám"
        ArrChu(9) = "chín"

        ' Doan 1:
        ' Cat phan thap phan ra khoi chuoi NumStr
        Dim Pos As Long
        Dim Tien As String
        Dim SThapPhan As Integer
        ' Only a comma splits off the decimals. The decimal digits are read as one integer, so
        ' "1,05" spells its fraction as five.
        Pos = InStr(NumStr, ",", CompareMethod.Text)
        If Pos > 0 Then
            SThapPhan = Mid(NumStr, Pos + 1)
            Tien = Trim(Left(NumStr, Pos - 1))
        Else
            SThapPhan = 0
            Tien = Trim(NumStr)
        End If
        ' Bo sung cac ky tu trong ao cho du chuoi 15 ky tu
        Tien = Space(15 - Len(Tien)) & Tien
        ' Lay gia tri gui vao xu ly cho tung khoi
        Bang = Val(Left(Tien, 3)) ' ngan ty
        Dim ty As Integer = Val(Mid(Tien, 4, 3)) ' ty
        Dim tr As Integer ' trieu
        tr = Val(Mid(Tien, 7, 3))
        Dim n As Integer ' ngan
        n = Val(Mid(Tien, 10, 3))
        Dim Dv As Integer ' don vi
        Dv = Val(Mid(Tien, 13, 3))

        ' Doan 1:
        If (Bang = 0) And (ty = 0) And (tr = 0) And (n = 0) And (Dv = 0) Then
            ' An integer part of zero skips to the units step, which writes "phẩy".
            Rong = "không "
            ' Static Rong and Dem are set again on every call, so nothing carries over from a
            ' previous number.
            Dem = 4
        Else
            Rong = ""
            Dem = 0
        End If

        ' Doan 2
        While Dem <= 5
            Dim Tmp As Integer, TenDvi As String
            Select Case Dem
                Case 0
                    Tmp = Bang
                    TenDvi = "ngàn tỷ"
                Case 1
                    Tmp = ty
                    TenDvi = "tỷ"
                Case 2
                    Tmp = tr
                    TenDvi = "triệu"
                Case 3
                    Tmp = n
                    TenDvi = "ngàn"
                Case 4
                    Tmp = Dv
                    TenDvi = Donvi
                Case 5
                    Tmp = SThapPhan
                    TenDvi = DVPhu
            End Select
            ' Worked example "1234,5": the groups are 0,0,0,1,234. Group 3 adds "một ngàn ", group
            ' 4 adds "hai trăm ba mươi bốn phẩy ", and the decimal 5 adds "năm mét vuông".
            If (Tmp <> 0) And (Dem <> 5) Then
                tram = Int(Tmp / 100)
                chuc = Int((Tmp - tram * 100) / 10)
                dvi = Tmp - tram * 100 - chuc * 10
                ' "trăm" is also written for a zero hundreds digit once earlier groups produced
                ' text. For example, 1005 becomes "một ngàn không trăm lẻ năm phẩy".
                Rong = Trim(Rong) + IIf(Len(Rong) = 0, "", " ") + _
                      IIf((tram <> 0) Or ((tram = 0) And (Len(Rong) <> 0) And (Dem <> 5)), _
                      Trim(ArrChu(tram)) & " trăm ", "")
                If ((chuc = 0) And ((tram <> 0) Or ((tram = 0) And (Len(Rong) <> 0) And (Dem <> 5))) And (dvi <> 0)) Then
                    Rong = Rong & "lẻ "
                ElseIf (chuc <> 0) Then
                    Rong = Rong + IIf((chuc <> 0) And (chuc <> 1), Trim(ArrChu(chuc)) & " mươi ", "mười ")
                End If
                ' A units digit of 5 after a non-zero tens digit reads "lăm" (15 is "mười lăm"). A
                ' units digit of 1 after tens of 2 or more reads "mốt" (21 is "hai mươi mốt"),
                ' while 11 stays "mười một".
                If ((chuc <> 0) And (dvi = 5)) Then
                    Rong = Rong & "lăm " & TenDvi & " "
                ElseIf ((chuc > 1) And (dvi = 1)) Then
                    Rong = Rong & "mốt " & TenDvi & " "
                Else
                    ' The group name is appended even when the units digit is zero, so a group of
                    ' 200 in thousands gives "hai trăm ngàn".
                    Rong = Rong + IIf(dvi <> 0, Trim(ArrChu(dvi)) & " " & TenDvi & " ", TenDvi & " ")
                End If
            Else
                ' An empty units group still writes "phẩy".
                If (Dem = 4) Then
                    Rong = Rong & Donvi & " "
                ElseIf ((Dem = 5) And (Tmp > 0)) Then
                    tram = Int(Tmp / 100)
                    chuc = Int((Tmp - tram * 100) / 10)
                    dvi = Tmp - tram * 100 - chuc * 10
                    If (tram > 0) Then
                        ' The decimal part is read digit by digit rather than as tens and units,
                        ' so 25 reads "hai năm" and 105 reads "một không năm".
                        Rong = Rong & ArrChu(tram) & " " & ArrChu(chuc) & " " & ArrChu(dvi) & " " & DVPhu
                    ElseIf (chuc > 0) Then
                        Rong = Rong & ArrChu(chuc) & " " & ArrChu(dvi) & " " & DVPhu
                    Else
                        Rong = Rong & ArrChu(dvi) & " " & DVPhu
                    End If
                End If
            End If
            Dem = Dem + 1
        End While
        ' A zero decimal part still reads "không mét vuông", so "0,0" gives "Không phẩy không mét
        ' vuông".
        If (SThapPhan = 0) Then Rong = Rong & "không " & DVPhu
        ' The Mid statement overwrites the first character in place, capitalising only that
        ' letter.
        Mid(Rong, 1, 1) = UCase(Mid(Rong, 1, 1))
        SoRaChu = Rong

    End Function
End Module

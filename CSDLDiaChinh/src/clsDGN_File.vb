' Drives its own MicroStation instance, held in objMSApp, to open or create DGN design files, draw
' line, shape, ellipse and text elements into the active model, and fill a map template's text
' placeholders from a GDO recordset. A file must be opened or created before drawing, because the
' draw methods add to ActiveModelReference and look up levels and line styles in ActiveDesignFile.
' Fill_RSData rewrites each text element through insertFieldsData, raises "m2" superscripts with
' XuLy_m2, then scales and moves the drawing with keyed-in fence commands. Restart_MicroStation
' replaces the instance after failures, and CloseFile or CloseApp can fit the first view and save
' before closing.
Option Compare Text
Option Explicit On

Imports System
Imports System.Threading
Imports System.Globalization
Imports MicroStationDGN

Partial Public Class clsDGN_File
    ''' <summary>
    ''' Shared by every method below; Restart_MicroStation assigns a new instance to it, so any
    ''' reference taken earlier points at the instance that was quit.
    ''' </summary>
    Public objMSApp As MicroStationDGN.Application

#Region "Xac dinh toa dotu Point 3 chieu X, Y, Z"
    ''' <summary>
    ''' Z is never set, so it keeps the structure's default of 0 and the point lies in the XY plane.
    ''' </summary>
    Private Function PointFromXY(ByVal X As Double, ByVal Y As Double) As MicroStationDGN.Point3d
        Dim thePoint As MicroStationDGN.Point3d

        thePoint.X = X
        thePoint.Y = Y

        PointFromXY = thePoint

    End Function
#End Region

#Region "Xac dinh toa dotu Point 3 chieu Rect"
    ''' <summary>
    ''' P(4) gives five vertices: lower-left, upper-left, upper-right, lower-right, then lower-left
    ''' again to close the ring. For LowLeft (0,0) and UpRight (10,5) the result is
    ''' (0,0),(0,5),(10,5),(10,0),(0,0). Every Z is set to 0 whatever the inputs hold.
    ''' </summary>
    Private Function Get_Rectangle(ByVal LowLeft As MicroStationDGN.Point3d, ByVal UpRight As MicroStationDGN.Point3d) As MicroStationDGN.Point3d()
        Dim P(4) As MicroStationDGN.Point3d

        P(0).X = LowLeft.X
        P(0).Y = LowLeft.Y
        P(0).Z = 0

        P(1).X = LowLeft.X
        P(1).Y = UpRight.Y
        P(1).Z = 0

        P(2).X = UpRight.X
        P(2).Y = UpRight.Y
        P(2).Z = 0

        P(3).X = UpRight.X
        P(3).Y = LowLeft.Y
        P(3).Z = 0

        P(4).X = LowLeft.X
        P(4).Y = LowLeft.Y
        P(4).Z = 0

        Return P
    End Function
#End Region

#Region "-----Properties & New-----"
    ''' <summary>
    ''' Yields an empty string instead of throwing when no design file is active or the call fails.
    ''' </summary>
    Public ReadOnly Property DGNFileName() As String
        Get
            Try
                DGNFileName = objMSApp.ActiveDesignFile.FullName
            Catch ex As Exception
                DGNFileName = ""
            End Try
        End Get
    End Property

#Region "Constructer"
    ''' <summary>
    ''' Each constructor starts a separate MicroStation application, whose window stays hidden only
    ''' when ShowAppWindow is False.
    ''' </summary>
    Public Sub New(Optional ByVal ShowAppWindow As Boolean = True)
        objMSApp = New MicroStationDGN.Application
        objMSApp.Visible = ShowAppWindow
    End Sub

    Public Sub New(ByVal DGNFile As String, Optional ByVal ShowAppWindow As Boolean = True)
        objMSApp = New MicroStationDGN.Application
        objMSApp.Visible = ShowAppWindow
        ''Mo file DGN
        Call OpenDGN(DGNFile)
    End Sub

    ''' <summary>
    ''' Creating the file goes through NewDGN, so it gets the same restart-and-retry handling.
    ''' </summary>
    Public Sub New(ByVal TemplateFile As String, ByVal DGNFile As String, Optional ByVal ShowAppWindow As Boolean = True)
        objMSApp = New MicroStationDGN.Application
        objMSApp.Visible = ShowAppWindow
        ''Mo file DGN
        Call NewDGN(TemplateFile, DGNFile)
    End Sub
#End Region

    Public Sub Restart_MicroStation()
        Dim bShowApp As Boolean = False

        ' Visibility is read before quitting; if reading fails, bShowApp keeps its False default
        ' and the new instance starts hidden.
        Try
            bShowApp = objMSApp.Visible
        Catch
        End Try

        ' Errors from Quit are ignored so that a dead or hung instance does not block its
        ' replacement.
        Try
            objMSApp.Quit()
        Catch
        End Try

        ' Waits three seconds, giving the old process time to exit before a new application is
        ' created.
        Thread.Sleep(3000)

        objMSApp = New MicroStationDGN.Application
        objMSApp.Visible = bShowApp
    End Sub

    Public Sub OpenDGN(ByVal DGNFile As String)
        Try
            ' Failures are shown to the user but not rethrown, so the caller goes on with whatever
            ' design file was active before.
            objMSApp.OpenDesignFile(DGNFile, False, MsdV7Action.msdV7ActionReadOnly)
        Catch ex As Exception
            MsgBox("Lỗi khi mở file DGN: " & DGNFile & vbCrLf & ex.ToString, vbCritical)
        End Try
    End Sub

    ''' <summary>
    ''' Makes up to 10 attempts. Each failure restarts MicroStation before the next try, and only
    ''' the tenth failure shows a message. Nothing is thrown, so the caller cannot tell that
    ''' creation failed.
    ''' </summary>
    Public Sub NewDGN(ByVal TemplateFile As String, ByVal DGNFile As String)
        Dim i As Integer = 0
        Dim bShowApp As Boolean = objMSApp.Visible

        While i < 10
            Try
                objMSApp.CreateDesignFile(TemplateFile, DGNFile, True)
                ' Any value of 10 or more ends the loop; 15 marks success.
                i = 15
            Catch ex As Exception
                Call Restart_MicroStation()

                i += 1
                If i = 10 Then MsgBox("Lỗi khi tạo file DGN: " & TemplateFile & vbCrLf & ex.ToString, vbCritical)
            End Try
        End While
    End Sub

    ''' <summary>
    ''' Fits view 1 to all elements and redraws it, then saves the settings and the file. Throws
    ''' when no design file is active.
    ''' </summary>
    Public Sub FitAndSave()
        objMSApp.ActiveDesignFile.Views(1).Fit(True)
        objMSApp.ActiveDesignFile.Views(1).Redraw()
        objMSApp.SaveSettings()
        objMSApp.ActiveDesignFile.Save()
    End Sub

    Public Sub CloseApp(ByVal doSave As Boolean)
        Try
            ' Save and quit errors are swallowed, so a failed save goes unreported.
            If doSave Then Call FitAndSave()
            objMSApp.Quit()
        Catch
        End Try
    End Sub

    Public Sub CloseFile(ByVal doSave As Boolean)
        Try
            ' Only the design file is closed; the application keeps running and can open or create
            ' the next file.
            If doSave Then Call FitAndSave()
            objMSApp.ActiveDesignFile.Close()
        Catch
        End Try
    End Sub
#End Region

#Region "-----Settings Functions-----"
    ''**************Thiết lập ActiveSettings
    Public Sub SetActiveSetings(ByVal Level As Integer, ByVal Color As Integer, ByVal LineWeight As Integer, ByVal LineStyleIndex As Integer)
        ' Level is a level number resolved with FindByNumber. LineStyleIndex is zero-based while
        ' LineStyles.Item is one-based, hence the +1: index 0 selects the first style. Color and
        ' LineWeight are passed on unchanged.
        Try
            With objMSApp.ActiveSettings
                .Color = Color
                .Level = objMSApp.ActiveDesignFile.Levels.FindByNumber(Level)
                .LineStyle = objMSApp.ActiveDesignFile.LineStyles.Item(LineStyleIndex + 1)
                .LineWeight = LineWeight
            End With
        Catch ex As Exception
            MsgBox("Lỗi khi thay đổi Active Settings của Design File" & vbCrLf & ex.ToString, vbCritical)
        End Try
    End Sub
#End Region

#Region "-----Sub Draw functions-----"
    ''**************Vẽ 1 loạt đường
    Public Overloads Function DrawLines(ByVal Template_Ele As MicroStationDGN._Element, ByVal P() As MicroStationDGN.Point3d) As MicroStationDGN.LineElement
        ' The template element supplies the symbology. The element is added to the active model
        ' and then redrawn so it shows at once.
        DrawLines = objMSApp.CreateLineElement1(Template_Ele, P)

        Call objMSApp.ActiveModelReference.AddElement(DrawLines)
        DrawLines.Redraw()
    End Function

    Public Overloads Function DrawLines(ByVal P() As MicroStationDGN.Point3d, ByVal Color As Integer, ByVal LineWeight As Integer, ByVal LineStyleIndex As Integer, ByVal Level As Integer) As MicroStationDGN.LineElement
        ' The explicit color, weight, style and level are set before AddElement, so the stored
        ' element already carries them. The line-style index follows the same zero-based +1 rule
        ' as SetActiveSetings.
        Dim TmpLine As MicroStationDGN.LineElement = objMSApp.CreateLineElement1(Nothing, P)

        With TmpLine
            .Color = Color
            .LineWeight = LineWeight
            .LineStyle = objMSApp.ActiveDesignFile.LineStyles.Item(LineStyleIndex + 1)
            .Level = objMSApp.ActiveDesignFile.Levels.FindByNumber(Level)
        End With

        Call objMSApp.ActiveModelReference.AddElement(TmpLine)

        TmpLine.Redraw()

        DrawLines = TmpLine
    End Function

    ''**************Vẽ 1 đường
    Public Overloads Function DrawLine(ByVal Template_Ele As MicroStationDGN._Element, ByVal StartPoint As MicroStationDGN.Point3d, ByVal EndPoint As MicroStationDGN.Point3d) As MicroStationDGN.LineElement
        ' The two-point form of DrawLines; it adds and redraws in the same way.
        DrawLine = objMSApp.CreateLineElement2(Template_Ele, StartPoint, EndPoint)

        Call objMSApp.ActiveModelReference.AddElement(DrawLine)
        DrawLine.Redraw()
    End Function

    Public Overloads Function DrawLine(ByVal StartPoint As MicroStationDGN.Point3d, ByVal EndPoint As MicroStationDGN.Point3d, ByVal Color As Integer, ByVal LineWeight As Integer, ByVal LineStyleIndex As Integer, ByVal Level As Integer) As MicroStationDGN.LineElement
        Dim TmpLine As MicroStationDGN.LineElement = objMSApp.CreateLineElement2(Nothing, StartPoint, EndPoint)

        With TmpLine
            .Color = Color
            .LineWeight = LineWeight
            .LineStyle = objMSApp.ActiveDesignFile.LineStyles.Item(LineStyleIndex + 1)
            .Level = objMSApp.ActiveDesignFile.Levels.FindByNumber(Level)
        End With

        Call objMSApp.ActiveModelReference.AddElement(TmpLine)

        TmpLine.Redraw()

        DrawLine = TmpLine
    End Function

    ''' <summary>
    ''' Builds an unfilled shape without adding it to the model, so nothing is drawn; the caller
    ''' decides what to do with it.
    ''' </summary>
    Public Overloads Function GetShape(ByVal P() As MicroStationDGN.Point3d) As MicroStationDGN.ShapeElement
        GetShape = objMSApp.CreateShapeElement1(Nothing, P, MicroStationDGN.MsdFillMode.msdFillModeNotFilled)
    End Function

    Public Overloads Function DrawShape(ByVal Template_Ele As MicroStationDGN._Element, ByVal P() As MicroStationDGN.Point3d, ByVal FillMode As MicroStationDGN.MsdFillMode) As MicroStationDGN.ShapeElement
        DrawShape = objMSApp.CreateShapeElement1(Template_Ele, P, FillMode)

        Call objMSApp.ActiveModelReference.AddElement(DrawShape)
        DrawShape.Redraw()
    End Function

    Public Overloads Function DrawShape(ByVal P() As MicroStationDGN.Point3d, ByVal FillMode As MicroStationDGN.MsdFillMode, ByVal Color As Integer, ByVal LineWeight As Integer, ByVal LineStyleIndex As Integer, ByVal Level As Integer) As MicroStationDGN.ShapeElement
        ' Same symbology handling as the DrawLines overload that takes explicit colors; FillMode
        ' goes straight to the shape.
        Dim TmpShape As MicroStationDGN.ShapeElement = objMSApp.CreateShapeElement1(Nothing, P, FillMode)

        With TmpShape
            .Color = Color
            .LineWeight = LineWeight
            .LineStyle = objMSApp.ActiveDesignFile.LineStyles.Item(LineStyleIndex + 1)
            .Level = objMSApp.ActiveDesignFile.Levels.FindByNumber(Level)
        End With

        Call objMSApp.ActiveModelReference.AddElement(TmpShape)

        TmpShape.Redraw()

        DrawShape = TmpShape
    End Function

    Public Overloads Function DrawEllipse(ByVal Origin As MicroStationDGN.Point3d, ByVal PrimaryRadius As Double, ByVal SecondaryRadius As Double, ByVal Rotation As Double, ByVal FillMode As MicroStationDGN.MsdFillMode, ByVal Color As Integer, ByVal LineWeight As Integer, ByVal LineStyleIndex As Integer, ByVal Level As Integer) As MicroStationDGN.EllipseElement
        ' Rotation is given in degrees and converted to radians about axis 2, the Z axis, so the
        ' ellipse turns within the XY plane; 90 becomes π/2.
        DrawEllipse = objMSApp.CreateEllipseElement2(Nothing, Origin, PrimaryRadius, SecondaryRadius, objMSApp.Matrix3dFromAxisAndRotationAngle(2, Rotation / 180 * Math.PI), FillMode)

        With DrawEllipse
            .Color = Color
            .LineWeight = LineWeight
            .LineStyle = objMSApp.ActiveDesignFile.LineStyles.Item(LineStyleIndex + 1)
            .Level = objMSApp.ActiveDesignFile.Levels.FindByNumber(Level)
        End With

        Call objMSApp.ActiveModelReference.AddElement(DrawEllipse)

        DrawEllipse.Redraw()
    End Function

    Public Overloads Function DrawEllipse(ByVal TemplateEle As Object, ByVal Origin As MicroStationDGN.Point3d, ByVal PrimaryRadius As Double, ByVal SecondaryRadius As Double, ByVal Rotation As Double, ByVal FillMode As MicroStationDGN.MsdFillMode) As MicroStationDGN.EllipseElement
        ' TemplateEle is passed through untyped to CreateEllipseElement2, and the ellipse keeps
        ' whatever symbology that yields.
        DrawEllipse = objMSApp.CreateEllipseElement2(TemplateEle, Origin, PrimaryRadius, SecondaryRadius, objMSApp.Matrix3dFromAxisAndRotationAngle(2, Rotation / 180 * Math.PI), FillMode)

        Call objMSApp.ActiveModelReference.AddElement(DrawEllipse)

        DrawEllipse.Redraw()
    End Function

#End Region

#Region "Text Function"
    ''**************Đặt một đối tượng text 
    Public Overloads Function PlaceText(ByVal template_Ele As MicroStationDGN._Element, ByVal TextStr As String, ByVal orgPoint As MicroStationDGN.Point3d, ByVal rot_Angle As Double) As MicroStationDGN.TextElement
        Dim rot As MicroStationDGN.Matrix3d
        ' Same degree-to-radian conversion about the Z axis as the ellipse methods.
        rot = objMSApp.Matrix3dFromAxisAndRotationAngle(2, rot_Angle / 180 * Math.PI)
        PlaceText = objMSApp.CreateTextElement1(template_Ele, TextStr, orgPoint, rot)

        ' An empty string is not added to the model, yet Redraw is still called on the element.
        If TextStr <> "" Then objMSApp.ActiveModelReference.AddElement(PlaceText)
        PlaceText.Redraw()
    End Function

    ''**************Đặt một đối tượng Text
    Public Overloads Function PlaceText(ByVal TextStr As String, ByVal orgPoint As MicroStationDGN.Point3d, ByVal rot_Angle As Double, ByVal color As Integer, ByVal level As Integer, ByVal weight As Integer, ByVal FontName As String, ByVal TextHeight As Double, ByVal TextWidth As Double, ByVal isBold As Boolean, ByVal isItalic As Boolean, ByVal isUnderline As Boolean, ByVal Justification As MsdTextJustification) As MicroStationDGN.TextElement
        Dim rot As MicroStationDGN.Matrix3d
        rot = objMSApp.Matrix3dFromAxisAndRotationAngle(2, rot_Angle / 180 * Math.PI)
        PlaceText = objMSApp.CreateTextElement1(Nothing, TextStr, orgPoint, rot)

        Dim TStyle As MicroStationDGN.TextStyle = PlaceText.TextStyle

        ' If the font lookup throws, the user is asked whether to continue: No throws a bare
        ' Exception out of PlaceText, and Yes keeps the element's existing font.
        Try
            TStyle.Font = objMSApp.ActiveDesignFile.Fonts(FontName)
        Catch
            If MsgBox("Font chữ " & FontName & "không có trong thư viện! Tiếp tục không? ", MsgBoxStyle.YesNo, "Font chữ không tìm thấy trong thư viện") = MsgBoxResult.No Then
                Throw New Exception
            End If
        End Try
        TStyle.Height = TextHeight
        TStyle.Width = TextWidth

        TStyle.IsBold = isBold
        TStyle.IsItalic = isItalic
        TStyle.IsUnderlined = isUnderline

        TStyle.Justification = Justification
        TStyle = Nothing

        With PlaceText
            .Color = color
            .Level = objMSApp.ActiveDesignFile.Levels.FindByNumber(level)
            .LineWeight = weight
        End With

        ' The element added below is a clone of the styled one, and that clone is what the
        ' function returns.
        PlaceText = PlaceText.Clone

        If TextStr <> "" Then objMSApp.ActiveModelReference.AddElement(PlaceText)
        PlaceText.Redraw()
    End Function
#End Region

#Region "Get data and fill to map"
#Region "Đưa dữ liệu vào bản in"
    ''' <summary>
    ''' With a Nothing recordset no text is changed, but the fence scale and move still run. Returns
    ''' False when any step throws and True otherwise.
    ''' </summary>
    Public Function Fill_RSData(ByVal objDataSourceRS As GDO.GRecordset, ByVal DiaDanh_HanhChinh As String, ByVal DiaDanh_Huyen As String, ByVal Scale As Double, ByVal Xo As Double, ByVal Yo As Double) As Boolean
        Try
            If (Not objDataSourceRS Is Nothing) Then
                Dim objElementScanCriteria As New MicroStationDGN.ElementScanCriteria
                ' The scan is limited to text elements, so each Current can be assigned to a
                ' TextElement.
                objElementScanCriteria.ExcludeAllTypes()
                objElementScanCriteria.IncludeType(MsdElementType.msdElementTypeText)
                Dim objElementEnumerator As MicroStationDGN.ElementEnumerator = objMSApp.ActiveModelReference.Scan(objElementScanCriteria)
                objElementEnumerator.Reset()

                Dim objTextElement As MicroStationDGN.TextElement

                While objElementEnumerator.MoveNext
                    objTextElement = objElementEnumerator.Current
                    ' Each element's text is rewritten. Where "m2" remains, the superscript is
                    ' placed while the text still contains "m2", and only then is "m2" shortened
                    ' to "m". Redraw and Rewrite store the changed element back in the model.
                    objTextElement.Text = insertFieldsData(objTextElement.Text, objDataSourceRS, DiaDanh_HanhChinh, DiaDanh_Huyen)
                    If objTextElement.Text.IndexOf("m2") >= 0 Then
                        XuLy_m2(objTextElement)
                        objTextElement.Text = objTextElement.Text.Replace("m2", "m")
                    End If
                    objTextElement.Redraw()
                    objTextElement.Rewrite()
                End While
            End If

            ' A block fence from (-10,-10) to (5000,5000), with inside lock, selects the elements
            ' inside that area. The scale points (0,0), (1,1) and (Scale,Scale) give a factor of
            ' Scale about the origin, and the move from (0,0) to (Xo,Yo) shifts by that offset.
            ' InvariantCulture keeps "." as the decimal separator, so 2.5 does not become "2,5"
            ' and split the coordinate pair.
            With objMSApp.CadInputQueue
                .SendCommand("PLACE FENCE BLOCK", False)
                .SendCommand("LOCK FENCE INSIDE", False)
                .SendCommand("XY=-10,-10", False)
                .SendCommand("XY=5000,5000", False)
                .SendCommand("FENCE SCALE POINTS", False)
                .SendCommand("XY=0,0", False)
                .SendCommand("XY=1,1", False)
                .SendCommand("XY=" & Scale.ToString(CultureInfo.InvariantCulture) & "," & Scale.ToString(CultureInfo.InvariantCulture), False)
                .SendCommand("FENCE MOVE", False)
                .SendCommand("XY=0,0", False)
                .SendCommand("XY=" & Xo.ToString(CultureInfo.InvariantCulture) & "," & Yo.ToString(CultureInfo.InvariantCulture), False)
                .SendCommand("PLACE FENCE ICON ", False)
                .SendCommand("CHOOSE ELEMENT ", False)
                .SendReset()
            End With

            Return True
        Catch
            Return False
        End Try

    End Function
#End Region

#Region "Hàm filedata- Hàm Ghép chuỗi ký tự trong bản đồ"
    ''' <summary>
    ''' Replaces the two fixed place-name tokens, then walks "{[...]}" placeholders from left to
    ''' right, copying the text between them. "{[FIELD|format]}" reads the field as a Double and
    ''' formats it, turning DBNull into empty text; "{[FIELD]}" goes through FVal and
    ''' UNICODEtoTCVN3. If either lookup throws, the placeholder is copied unchanged.
    ''' </summary>
    Private Function insertFieldsData(ByVal Str As String, ByVal objDataRS As GDO.GRecordset, ByVal DiaDanh_HanhChinh As String, ByVal DiaDanh_Huyen As String) As String
        Dim chuoi As String, tenfield As String, dinhdangfield As String
        Dim vitri As Integer, vitri2 As Integer, vitridau As Integer
        ' khoangcach is 2, the length of both "{[" and "]}".
        Dim khoangcach As Integer = 2
        Dim rvAddDisName As String = ""

        Str = Str.Replace("{#@TEN_DIA_DANH_HANH_CHINH@#}", UNICODEtoTCVN3(DiaDanh_HanhChinh))
        Str = Str.Replace("{#@TEN_DIA_DANH_HUYEN@#}", UNICODEtoTCVN3(DiaDanh_Huyen))

        ' Starting at -2 makes the first copied segment begin at index 0. Example "A{[X]}B": "A"
        ' is copied, "]}" is found at 4, chuoi is "X", the next search from 6 finds nothing, and
        ' the tail "B" is copied.
        vitridau = -khoangcach
        vitri = Str.IndexOf("{[", 0)
        Do While vitri >= 0
            rvAddDisName &= Str.Substring(vitridau + khoangcach, vitri - vitridau - khoangcach)
            vitridau = Str.IndexOf("]}", vitri)
            If vitridau > 0 Then
                chuoi = Str.Substring(vitri + khoangcach, vitridau - vitri - khoangcach)
                vitri2 = chuoi.IndexOf("|")
                Try
                    ' A pipe at index 0 falls to the else branch, so the whole "|fmt" text is
                    ' treated as a field name.
                    If vitri2 > 0 Then
                        dinhdangfield = chuoi.Substring(vitri2 + 1)
                        tenfield = chuoi.Substring(0, vitri2)
                        rvAddDisName &= If(IsDBNull(objDataRS.GFields(tenfield).Value), "", CDbl(objDataRS.GFields(tenfield).Value).ToString(dinhdangfield))
                    Else
                        rvAddDisName &= UNICODEtoTCVN3(FVal(objDataRS.GFields(chuoi)))
                    End If
                Catch
                    rvAddDisName &= Str.Substring(vitri, vitridau - vitri + khoangcach)
                End Try
            Else
                ' An unclosed "{[" resumes both the search and the copying after those two
                ' characters, so they are left out of the result.
                vitridau = vitri
            End If
            vitri = Str.IndexOf("{[", vitridau + khoangcach)
        Loop
        rvAddDisName &= Str.Substring(vitridau + khoangcach, Str.Length - vitridau - khoangcach)
        insertFieldsData = rvAddDisName
    End Function
#End Region

    ''' <summary>
    ''' Places the "2" of "m2" as a half-height raised text after the "m", in the element's own style.
    ''' </summary>
    Private Sub XuLy_m2(ByVal objTextElement As MicroStationDGN.TextElement)
        ' X is interpolated along the range in proportion to the index just after "m", assuming
        ' equal character widths. For "12 m2", "m2" is at index 3, giving 4/5 of the width. Y sits
        ' at the top of the range, the width is also half the range height, and the rotation is 0
        ' whatever the original's rotation is.
        Dim R As MicroStationDGN.Range3d = objTextElement.Range
        Dim P As MicroStationDGN.Point3d
        P.X = R.Low.X + (R.High.X - R.Low.X) * (objTextElement.Text.IndexOf("m2") + 1) / objTextElement.Text.Length
        P.Y = R.High.Y
        Dim Mu2 As MicroStationDGN.TextElement = objMSApp.CreateTextElement1(objTextElement, "2", P, objMSApp.Matrix3dFromAxisAndRotationAngle(2, 0))
        Mu2.TextStyle.Height = (R.High.Y - R.Low.Y) / 2
        Mu2.TextStyle.Width = (R.High.Y - R.Low.Y) / 2
        objMSApp.ActiveModelReference.AddElement(Mu2)
        Mu2.Redraw()
    End Sub
#End Region

End Class

' Holds the shared geometry, style, snap, measurement and storage service objects and builds small
' helpers on top of them for styles, INI and registry settings, snapping, vertex editing, topology
' work (merge, split, overlap, centroid), in-memory recordsets and plain coordinate math.
' InitializeValues must run before any helper that touches the module fields; otherwise those
' fields are Nothing and each call fails inside its Try. Topology helpers share one pattern:
' convert a geometry to a storage blob with objStorage_Service, add it to a TopoFactory input
' group, run the operation, then convert the result blob back to a geometry. Most helpers catch
' errors, pass them to ExceptionHandler and return Nothing, False or 0 rather than throwing.
' Option Compare Text makes the string tests in this module, such as geometry Type names,
' case-insensitive.
Option Compare Text
Imports System.IO
Imports System.Drawing
Imports Microsoft.Win32
Imports VB = Microsoft.VisualBasic

Imports System.Runtime.InteropServices
Imports AdvGeoMath
Imports Topology

Module modGeoUtils

  ''' <summary>
  ''' Registry key under the current user that InitializeValues reads settings from; the trailing
  ''' backslash lets value names be appended directly by Registry.GetValue.
  ''' </summary>
  Public Const Params_Reg_Path As String = "HKEY_CURRENT_USER\Software\FENRIMEXGeomatic\DangKyDatDai\"
  ''' <summary>
  ''' Label template loaded at startup, either from the registry or from the built-in default in
  ''' InitializeValues.
  ''' </summary>
  Public NhanThua_Def As String
  ''' <summary>
  ''' The service fields below start as Nothing and are created once in InitializeValues, then
  ''' shared by every helper in the module, so their property settings (tolerances, snap types)
  ''' persist between calls.
  ''' </summary>
  Public objSmart_Service As PBasic.SmartLocateService
  ''' <summary>
  ''' Private because only the Get*Style helpers use it; each of them asks it for a named base style
  ''' and then edits the returned definition.
  ''' </summary>
  Private objStyle_Service As PView.StyleService
  Public objStorage_Service As PClient.GeometryStorageService
  ''' <summary>
  ''' Set once at startup to the current date and time as text.
  ''' </summary>
  Public RDBKey As String
  Public objSnap_Service As PClient.SnapService
  Public objMeasure_Service As PClient.MeasurementService
  ''' <summary>
  ''' Its PositionalTolerance is fixed at 0.01 in InitializeValues; LinesAreEqual, LineOnPolygon,
  ''' PointOnPolygon and Get_ZoneBuffer all rely on this instance.
  ''' </summary>
  Public objGeoMath As AdvGeoMath.AdvGeoMathService

  ''' <summary>
  ''' Unicode declarations bind to the wide-character Win32 entry points, so strings pass without
  ''' ANSI conversion.
  ''' </summary>
  Private Declare Unicode Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringW" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
  Private Declare Unicode Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringW" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

  Public ScannerInfo As String = ""

  ''' <summary>
  ''' Sets up process-wide state in a fixed order: culture first, so later text-to-number
  ''' conversions use en-us rules, then the math, database and GIS service objects with the settings
  ''' the other helpers expect. Any failure is reported and the remaining services stay Nothing.
  ''' </summary>
  Public Sub InitializeValues()
    Try
      ' CDbl in Get_InMem_PointsRec and other conversions follow the current culture, so this
      ' makes a dot the decimal separator whatever the machine's regional settings are.
      Application.CurrentCulture = New System.Globalization.CultureInfo("en-us", True)
      objGeoMath = New AdvGeoMath.AdvGeoMathService
      objGeoMath.PositionalTolerance = 0.01
      ' Uses the culture just set, so the string format is the en-us date and time form.
      RDBKey = Now.ToString()
      objGeoDBConn = New PClient.Connection
      objDAOEngine = New DAO.DBEngine
      ' Registry.GetValue returns the given default when the value is missing and Nothing when the
      ' key itself is missing; CStr turns Nothing into an empty string, so the database name is
      ' empty on a fresh machine.
      DataBase_FileName = CStr(Registry.GetValue(Params_Reg_Path, "GeoDatabase", ""))
      ' The default template spans three lines joined by vbLf, and its bracketed names are
      ' placeholders meant to be filled from record fields.
      NhanThua_Def = CStr(Registry.GetValue(Params_Reg_Path, "NhanThua_Def", "[SO_THUA]([SO_BDDC])-[MUC_DICH_SD]" & vbLf & "DT: [DIEN_TICH_BD]" & vbLf & "[TEN_CHU]"))
      objStorage_Service = New PClient.GeometryStorageService
      objStyle_Service = New PView.StyleService
      objSnap_Service = New PClient.SnapService
      objMeasure_Service = New PClient.MeasurementService
      objMeasure_Service.ReferenceSpace = 1
      objSmart_Service = New PBasic.SmartLocateService
      objSmart_Service.FenceMode = 2
    Catch ex As System.Exception
      ExceptionHandler(ex, False)
    End Try
  End Sub

  ''' <summary>
  ''' Reads one INI value into a preallocated buffer of 1024 spaces and returns only the characters
  ''' the API reports as written. Longer values come back cut to fit the buffer.
  ''' </summary>
  Public Function INIRead(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String, ByVal DefaultValue As String) As String
    Dim n As Integer
    Dim sData As String = Space(1024)
    ' The API fills sData in place and returns the number of characters copied, not counting the
    ' terminator; for a missing key it copies DefaultValue instead.
    n = GetPrivateProfileString(SectionName, KeyName, DefaultValue, sData, sData.Length, INIPath)
    ' A zero count means an empty value, or a missing key with an empty default; both yield "".
    If n > 0 Then
      INIRead = sData.Substring(0, n)
    Else
      INIRead = ""
    End If
  End Function

  Public Sub INIWrite(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String, ByVal TheValue As String)
    WritePrivateProfileString(SectionName, KeyName, TheValue, INIPath)
  End Sub

  Public Sub INIDeleteKey(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String)
    ' Passing Nothing as the value makes the Win32 call delete the key from the section.
    WritePrivateProfileString(SectionName, KeyName, Nothing, INIPath)
  End Sub

  Public Sub INIDeleteSection(ByVal INIPath As String, ByVal SectionName As String)
    ' Passing Nothing as the key name makes the Win32 call remove the whole section with all its
    ' keys.
    WritePrivateProfileString(SectionName, Nothing, Nothing, INIPath)
  End Sub

  ''' <summary>
  ''' Fetches the "Text Style" base definition from the style service and overwrites its font name,
  ''' size and color; returns Nothing if the style is missing or a property name does not exist.
  ''' </summary>
  Public Function GetTextStyle(ByVal FontName As String, ByVal FontSize As Integer, ByVal Color As Integer) As PView.StyleDefinition
    Try
      Dim myStyleDef As PView.StyleDefinition = Nothing
      objStyle_Service.GetStyle("Text Style", myStyleDef)
      myStyleDef.StyleProperties.Item("FontName").Value = FontName
      myStyleDef.StyleProperties.Item("FontSize").Value = FontSize
      myStyleDef.StyleProperties.Item("Color").Value = Color
      Return myStyleDef
    Catch ex As System.Exception
      ExceptionHandler(ex, False)
      Return Nothing
    End Try
  End Function
  ''' <summary>
  ''' Same pattern as GetTextStyle for "Simple Line Style"; the sequence type defaults to a single
  ''' solid sequence when the caller omits it.
  ''' </summary>
  Public Function GetLineStyle(ByVal LWidth As Integer, ByVal LColor As Integer, Optional ByVal LType As PView.StyleSequenceTypeConstants = PView.StyleSequenceTypeConstants.cdoSingle) As PView.StyleDefinition
    Try
      Dim myStyleDef As PView.StyleDefinition = Nothing

      objStyle_Service.GetStyle("Simple Line Style", myStyleDef)
      With myStyleDef
        .StyleProperties.Item("Width").Value = LWidth
        .StyleProperties.Item("Color").Value = LColor
        .StyleProperties.Item("SequenceType").Value = LType
      End With

      Return myStyleDef

    Catch ex As System.Exception
      ExceptionHandler(ex, False)
      Return Nothing
    End Try
  End Function
  ''' <summary>
  ''' Sets the symbol size and an override color on the "Symbol Style" base definition.
  ''' </summary>
  Public Function GetSymbolStyle(ByVal Size As Integer, ByVal Color As Integer) As PView.StyleDefinition
    Try

      Dim myStyleDef As PView.StyleDefinition = Nothing

      objStyle_Service.GetStyle("Symbol Style", myStyleDef)
      With myStyleDef
        .StyleProperties.Item("Size").Value = Size
        .StyleProperties.Item("OverrideColor").Value = Color
      End With

      Return myStyleDef

    Catch ex As System.Exception
      ExceptionHandler(ex, False)
      Return Nothing
    End Try
  End Function
  ''' <summary>
  ''' The "Area Style" definition is nested: its child 0 wraps the border style and its child 1
  ''' wraps the fill style, each one level deeper at index 0. Both are edited in place and the outer
  ''' definition is returned.
  ''' </summary>
  Public Function GetAreaStyle(ByVal BWidth As Integer, ByVal BColor As Integer, Optional ByVal BType As PView.StyleSequenceTypeConstants = PView.StyleSequenceTypeConstants.cdoSingle, Optional ByVal isFilled As Boolean = False, Optional ByVal FillColor As Integer = 0) As PView.StyleDefinition
    Try
      Dim myStyleDef As PView.StyleDefinition = Nothing
      Dim tmpStyleDef As PView.StyleDefinition

      objStyle_Service.GetStyle("Area Style", myStyleDef)


      ' The indexes assume this exact two-level layout; a different structure throws here and the
      ' catch returns Nothing.
      tmpStyleDef = myStyleDef.StyleDefinitions(0)
      Dim BorderStyle As PView.StyleDefinition = tmpStyleDef.StyleDefinitions(0)

      tmpStyleDef = myStyleDef.StyleDefinitions(1)
      Dim FillStyle As PView.StyleDefinition = tmpStyleDef.StyleDefinitions(0)

      With BorderStyle

        .StyleProperties.Item("Width").Value = BWidth
        .StyleProperties.Item("Color").Value = BColor
        .StyleProperties.Item("SequenceType").Value = BType
      End With

      With FillStyle
        .StyleProperties.Item("Color").Value = FillColor
        ' isFilled controls only whether the fill is displayed; FillColor is written even when the
        ' fill stays hidden.
        .StyleProperties.Item("Displayable").Value = isFilled
      End With

      Return myStyleDef

    Catch ex As System.Exception
      ExceptionHandler(ex, False)

      Return Nothing
    End Try


  End Function
  ''' <summary>
  ''' Six-argument overload that also sets the fill's FillType to HatchType; it is chosen when all
  ''' six arguments are passed, as GetStyle_FromRS does.
  ''' </summary>
  Public Function GetAreaStyle(ByVal BWidth As Integer, ByVal BColor As Integer, ByVal BType As PView.StyleSequenceTypeConstants, ByVal isFilled As Boolean, ByVal FillColor As Integer, ByVal HatchType As PView.StyleFillTypeConstants) As PView.StyleDefinition
    Try
      Dim myStyleDef As PView.StyleDefinition = Nothing
      Dim tmpStyleDef As PView.StyleDefinition

      objStyle_Service.GetStyle("Area Style", myStyleDef)


      tmpStyleDef = myStyleDef.StyleDefinitions(0)
      Dim BorderStyle As PView.StyleDefinition = tmpStyleDef.StyleDefinitions(0)

      tmpStyleDef = myStyleDef.StyleDefinitions(1)
      Dim FillStyle As PView.StyleDefinition = tmpStyleDef.StyleDefinitions(0)

      With BorderStyle

        .StyleProperties.Item("Width").Value = BWidth
        .StyleProperties.Item("Color").Value = BColor
        .StyleProperties.Item("SequenceType").Value = BType
      End With

      With FillStyle
        .StyleProperties.Item("Color").Value = FillColor
        .StyleProperties.Item("FillType").Value = HatchType
        .StyleProperties.Item("Displayable").Value = isFilled
      End With

      Return myStyleDef

    Catch ex As System.Exception
      ExceptionHandler(ex, False)

      Return Nothing
    End Try


  End Function
  ''' <summary>
  ''' Picks a style builder from the record's GraphicType field and passes FVal a fallback for each
  ''' field it reads. For example, a record with GraphicType "Point" and Size 150 gives
  ''' GetSymbolStyle(150, color or 0).
  ''' </summary>
  Public Function GetStyle_FromRS(ByRef objRS As DAO.Recordset) As PView.StyleDefinition
    Try
      Dim GeoType As Object = FVal(objRS.Fields("GraphicType"), "Line")
      ' GeoType is an Object, so the comparisons bind late, and under Option Compare Text a value
      ' such as "text" also matches "Text".
      If GeoType = "Text" Then
        Return GetTextStyle(FVal(objRS.Fields("FontName"), "Tahoma"), FVal(objRS.Fields("Size"), 400), FVal(objRS.Fields("Color"), 0))
      ElseIf GeoType = "Point" Then
        Return GetSymbolStyle(FVal(objRS.Fields("Size"), 200), FVal(objRS.Fields("Color"), 0))
      ElseIf GeoType = "Line" Then
        Return GetLineStyle(FVal(objRS.Fields("Size"), 30), FVal(objRS.Fields("Color"), 0), FVal(objRS.Fields("LineStyle"), 0))
      ElseIf GeoType = "Area" Then
        ' Passing six arguments selects the hatch overload, with fallbacks of width 30, color 0,
        ' line style 0, no fill, fill color 8421504 and hatch type -1.
        Return GetAreaStyle(FVal(objRS.Fields("Size"), 30), FVal(objRS.Fields("Color"), 0), FVal(objRS.Fields("LineStyle"), 0), FVal(objRS.Fields("isFilled"), False), FVal(objRS.Fields("FillColor"), 8421504), FVal(objRS.Fields("HatchType"), -1))
      Else
        ' Unrecognised graphic types still get a usable style: a line of width 30 and color 0.
        Return GetLineStyle(30, 0, 0)
      End If

    Catch ex As System.Exception
      ' Even after an error is reported, the caller receives the default line style rather than
      ' Nothing.
      ExceptionHandler(ex, True)
      Return GetLineStyle(30, 0, 0)
    End Try
  End Function

  ''' <summary>
  ''' Approximates a full circle as an arc in the XY plane: the normal is +Z, the start is at angle
  ''' 0 and the end sits just below it, so with GreaterThanPi set the arc sweeps almost all the way
  ''' round.
  ''' </summary>
  Public Function GetCircle(ByVal Origin As PBasic.point, ByVal Radius As Double) As PBasic.ArcGeometry
    Try
      GetCircle = New PBasic.ArcGeometry
      ' The gap between start and end is 1% of the radius. For Radius 100, thick is 1, so the end
      ' point is (Origin.X + sqrt(9999), Origin.Y - 1), about (Origin.X + 99.995, Origin.Y - 1).
      Dim thick As Double = Radius * 0.01
      With GetCircle
        ' Without this flag the arc between these two nearby points would be the short one instead
        ' of the near-complete circle.
        .GreaterThanPi = True
        .Normal.I = 0
        .Normal.J = 0
        .Normal.K = 1

        .Radius = Radius
        .Start.X = Origin.X + Radius
        .Start.Y = Origin.Y
        .Start.Z = Origin.Z

        ' Choosing X as sqrt(R² - thick²) keeps the end point exactly on the circle.
        .End.X = Origin.X + Math.Sqrt(Radius ^ 2 - (thick) ^ 2)
        .End.Y = Origin.Y - thick
        .End.Z = Origin.Z
      End With
    Catch ex As System.Exception
      ExceptionHandler(ex, False)
      GetCircle = Nothing
    End Try

  End Function
  ''' <summary>
  ''' Straight-line distance in 3D including Z, unlike LineLenght further down, which ignores Z.
  ''' </summary>
  Public Function Distance2Point(ByVal aPoint01 As PBasic.point, ByVal apoint02 As PBasic.point) As Double
    Distance2Point = ((aPoint01.X - apoint02.X) ^ 2 + (aPoint01.Y - apoint02.Y) ^ 2 + (aPoint01.Z - apoint02.Z) ^ 2) ^ 0.5
  End Function
  ''' <summary>
  ''' Measures through the shared measurement service, whose ReferenceSpace was set in
  ''' InitializeValues; errors are reported and give an area of 0.
  ''' </summary>
  Public Function GeometryArea(ByVal objGeometry As Object) As Double
    Try
      objMeasure_Service.Geometry = objGeometry

      Return objMeasure_Service.Area
    Catch ex As System.Exception
      ExceptionHandler(ex, False)
      Return 0
    End Try
  End Function
  ''' <summary>
  ''' Dispatches on the geometry's Type string. A polygon is handled directly; for a boundary the
  ''' exterior and every hole are tried, and the result is True if any ring lost a vertex. Other
  ''' types are left unchanged and return False.
  ''' </summary>
  Public Function RemoveVertexFromGeometry(ByVal objPoint As PBasic.point, ByRef objGeometry As Object) As Boolean
    Try
      Dim i As Integer

      Dim isOk As Boolean = False

      If objGeometry.Type = "PolygonGeometry" Then
        isOk = RemoveVertexFromPolygon(objPoint, objGeometry)
      ElseIf objGeometry.Type = "BoundaryGeometry" Then
        If objGeometry.Exterior.Type = "PolygonGeometry" Then
          If RemoveVertexFromPolygon(objPoint, objGeometry.Exterior) Then isOk = True
        End If
        ' The loop runs over the holes collection starting at index 1.
        For i = 1 To objGeometry.Holes.Count
          If objGeometry.Holes.Item(i).type = "PolygonGeometry" Then
            If RemoveVertexFromPolygon(objPoint, objGeometry.Holes.Item(i)) Then isOk = True
          End If
        Next
      End If
      Return isOk
    Catch ex As System.Exception
      ExceptionHandler(ex, False)
      Return False
    End Try
  End Function
  ''' <summary>
  ''' Removes the polygon vertex at objPoint only when that vertex lies on the straight line through
  ''' its neighbours, so the outline keeps its shape. The snap service finds the vertex index within
  ''' 0.01 units.
  ''' </summary>
  Public Function RemoveVertexFromPolygon(ByVal objPoint As PBasic.point, ByRef objPolygon As PBasic.PolygonGeometry) As Boolean
    Try

      Dim SnapedPoint As PBasic.point = Nothing
      Dim SnapedGeo As Object = Nothing

      Dim SnapedType As Integer
      Dim SnapPosition As Integer

      ' These settings overwrite the shared snap service's state, so later snaps elsewhere inherit
      ' tolerance 0.01 and snap type 2 until they are set again.
      objSnap_Service.SnapTolerance = 0.01

      objSnap_Service.SnapTypes = 2
      objSnap_Service.SnapToGeometry(objPolygon, objPoint, SnapedGeo, SnapedPoint, SnapedType, 0, SnapPosition, 0)

      If SnapedType = 1 Then
        ' Index 1 and the last index are the same closing point of the ring. The neighbours tested
        ' are therefore the second-to-last point and point 2.
        If SnapPosition = 1 Or SnapPosition = objPolygon.Points.Count Then
          If PointsOnLine(objPolygon.Points.Item(objPolygon.Points.Count - 1), objPolygon.Points.Item(1), objPolygon.Points.Item(2)) Then
            ' Drops both copies of the closing point, then appends the new first point (the former
            ' point 2) so the ring stays closed. For example, points A,B,C,D,A become B,C,D,B.
            objPolygon.Points.Remove(objPolygon.Points.Count)
            objPolygon.Points.Remove(1)

            objPolygon.Points.Add(objPolygon.Points.Item(1))

            Return True
          End If

        ElseIf PointsOnLine(objPolygon.Points.Item(SnapPosition - 1), objPolygon.Points.Item(SnapPosition), objPolygon.Points.Item(SnapPosition + 1)) Then

          ' An interior vertex is removed only when the points before and after it are collinear
          ' with it; any other snap result leaves the polygon as it was.
          objPolygon.Points.Remove(SnapPosition)
          Return True

        End If

      End If

      Return False

    Catch ex As System.Exception
      ExceptionHandler(ex, False)
      Return False

    End Try
  End Function
  Public Function NumEqual(ByVal A As Double, ByVal B As Double, ByVal epsilon As Double) As Boolean
    'Returns whether or not the absolute difference of
    'two numbers is within the specified amount
    Return Math.Abs(A - B) < epsilon
  End Function
  ''' <summary>
  ''' Tolerances are absolute (0.00001), not relative to coordinate size. For example, A(0,0),
  ''' B(1,1), C(2,2) gives slopes 1 and 1, so the result is True.
  ''' </summary>
  Public Function PointsOnLine(ByVal A As PBasic.point, ByVal B As PBasic.point, ByVal C As PBasic.point) As Boolean
    'Checks if the 3 points are aligned (a,b,&c in a line)


    'First, do the X coordinates line up? If so, the points are aligned.

    If NumEqual(A.X, B.X, 0.00001) And NumEqual(A.X, C.X, 0.00001) Then
      PointsOnLine = True
      Exit Function
    End If

    'Is the X coordinate of a equal to the X coordinate
    'of b or c (but not both)? If so, the points don't line up.


    If NumEqual(A.X, B.X, 0.00001) Or NumEqual(A.X, C.X, 0.00001) Then
      PointsOnLine = False
      Exit Function
    End If

    'If none of the X coordinates are aligned, then just
    'compare the two slopes to see if they line up
    PointsOnLine = NumEqual((A.Y - B.Y) / (A.X - B.X), (A.Y - C.Y) / (A.X - C.X), 0.00001)
  End Function

  ''' <summary>
  ''' Mirror of RemoveVertexFromGeometry for insertion: a polygon is handled directly, a boundary
  ''' has its exterior and every hole tried, and the result is True if any ring gained the point.
  ''' </summary>
  Public Function AddVertexToGeometry(ByVal objPoint As PBasic.point, ByRef objGeometry As Object) As Boolean
    Try
      Dim i As Integer

      Dim isOk As Boolean = False

      If objGeometry.Type = "PolygonGeometry" Then
        isOk = AddVertexToPolygon(objPoint, objGeometry)
      ElseIf objGeometry.Type = "BoundaryGeometry" Then
        If objGeometry.Exterior.Type = "PolygonGeometry" Then
          If AddVertexToPolygon(objPoint, objGeometry.Exterior) Then isOk = True
        End If
        For i = 1 To objGeometry.Holes.Count
          If objGeometry.Holes.Item(i).type = "PolygonGeometry" Then
            If AddVertexToPolygon(objPoint, objGeometry.Holes.Item(i)) Then isOk = True
          End If
        Next
      End If
      Return isOk

    Catch ex As System.Exception
      ExceptionHandler(ex, False)
      Return False
    End Try
  End Function
  ''' <summary>
  ''' Snaps objPoint to the polygon with every type enabled (1023) at tolerance 0.01, and inserts
  ''' the point only for snap results 0, 1003 or 1006; any other result returns False.
  ''' </summary>
  Public Function AddVertexToPolygon(ByVal objPoint As PBasic.point, ByRef objPolygon As PBasic.PolygonGeometry) As Boolean
    Try

      Dim SnapedPoint As PBasic.point = Nothing
      Dim SnapedGeo As Object = Nothing

      Dim SnapedType As Integer
      Dim SnapPosition As Integer

      objSnap_Service.SnapTolerance = 0.01

      ' As with removal, these settings persist on the shared snap service after the call.
      objSnap_Service.SnapTypes = 1023
      objSnap_Service.SnapToGeometry(objPolygon, objPoint, SnapedGeo, SnapedPoint, SnapedType, 0, SnapPosition, 0)

      Select Case SnapedType
        Case 0, 1003, 1006
          ' Points.Add with an index inserts the point right after the reported SnapPosition. For
          ' example, a snap at position 3 puts objPoint at index 4, between the old points 3 and
          ' 4.
          objPolygon.Points.Add(objPoint, SnapPosition + 1)
          Return True
      End Select

      Return False

    Catch ex As System.Exception
      ExceptionHandler(ex, False)
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Walks objGeometry1 recursively through boundaries, holes and collection members down to
  ''' polygons and polylines, then offers each of their vertices to AddVertexToGeometry on
  ''' objGeometry02. The second geometry thus gains the first geometry's vertices wherever the snap
  ''' accepts them.
  ''' </summary>
  Public Sub Add_IntersecPoints(ByVal objGeometry1 As Object, ByRef objGeometry02 As Object)
    Try

      Dim i As Integer

      Select Case objGeometry1.Type

        Case "BoundaryGeometry"
          Add_IntersecPoints(objGeometry1.Exterior, objGeometry02)

          For i = 1 To objGeometry1.Holes.Count
            Add_IntersecPoints(objGeometry1.Holes.Item(i), objGeometry02)

          Next


        ' Collections of every listed kind are enumerated by Count and Item from index 1.
        Case "GeometryCollection", "CompositePolygonGeometry", "CompositePolylineGeometry"

          For i = 1 To objGeometry1.Count
            Add_IntersecPoints(objGeometry1.Item(i), objGeometry02)
          Next

        Case "PolygonGeometry", "PolylineGeometry"
          For i = 1 To objGeometry1.Points.Count
            ' Each insertion changes objGeometry02 in place, so later vertices are snapped against
            ' the already-extended rings.
            AddVertexToGeometry(objGeometry1.Points.Item(i), objGeometry02)
          Next

      End Select

    Catch ex As System.Exception
      ExceptionHandler(ex, False)
    End Try
  End Sub
  ''' <summary>
  ''' Merges all geometries in the array into one geometry through the topology factory. Each
  ''' element becomes its own input feature inside a single input group. The result is returned only
  ''' when the merge yields exactly one feature, otherwise Nothing.
  ''' </summary>
  Public Function GetMergeredGeometry(ByVal GeoObjArr As Object()) As Object
    Try

      Dim TopoFactory As New Topology.TopoFactory
      Dim InputGroup As Integer
      Dim i As Integer

      Dim objGeomBlob As Object = Nothing
      Dim objGeometry As Object = Nothing

      InputGroup = TopoFactory.BeginInputGroup()
      ' LBound and UBound make the loop work for arrays with any lower bound; an empty array adds
      ' no features.
      For i = LBound(GeoObjArr) To UBound(GeoObjArr)
        TopoFactory.BeginInputFeature()

        ' objGeomBlob is reused; each call overwrites it with the current element's storage form
        ' before it is added.
        objStorage_Service.GeometryToStorage(GeoObjArr(i), objGeomBlob)
        TopoFactory.AddGeometryBlob(objGeomBlob)

        TopoFactory.EndInputFeature()
      Next
      TopoFactory.EndInputGroup()

      Dim MergeFeatureGroup As Topology.SpatialUnions

      ' 0.001 is the merge tolerance, matching the value passed to Build in the split and centroid
      ' helpers.
      MergeFeatureGroup = TopoFactory.GetMergedFeatures(InputGroup, 0.001, 20, i, i)

      ' A merge that leaves separate pieces (for example two parcels that do not touch) yields
      ' more than one feature, and the function then returns Nothing.
      If MergeFeatureGroup.Count = 1 Then
        MergeFeatureGroup.MoveFirst()
        objStorage_Service.StorageToGeometry(MergeFeatureGroup.GeometryBlob, objGeometry)
      End If

      Return objGeometry

    Catch ex As System.Exception
      ExceptionHandler(ex, False)
      Return Nothing
    End Try


  End Function

  ''' <summary>
  ''' Overlays objSplit on objGeom in one topology. It returns the shared nodes in intPoints, their
  ''' intersection in outObj_InArea and the difference taken from the split group in outObj_OutArea.
  ''' Each output is Nothing unless the operation yields exactly one feature.
  ''' </summary>
  Public Sub SpiltGeometry_byArea(ByVal objGeom As Object, ByVal objSplit As Object, ByRef outObj_InArea As Object, ByRef outObj_OutArea As Object, ByRef intPoints() As PBasic.point)
    Dim objPoint As PBasic.PointGeometry = Nothing
    Try

      Dim TopoFactory As New Topology.TopoFactory

      Dim objGeomBlob As Object = Nothing

      'Build the splitting surface
      Dim InputGroupSplit, InputGroupSource As Integer
      Dim TopoSys As Topology.TopoSystem
      Dim i, n As Integer
      Dim TopoNode As Topology.TopoNode

      ' The source and the splitter go into separate input groups, so later queries can refer to
      ' each side by its group id.
      InputGroupSource = TopoFactory.BeginInputGroup()
      TopoFactory.BeginInputFeature()
      objStorage_Service.GeometryToStorage(objGeom, objGeomBlob)
      TopoFactory.AddGeometryBlob(objGeomBlob)
      TopoFactory.EndInputFeature()
      TopoFactory.EndInputGroup()


      InputGroupSplit = TopoFactory.BeginInputGroup()
      TopoFactory.BeginInputFeature()
      objStorage_Service.GeometryToStorage(objSplit, objGeomBlob)
      TopoFactory.AddGeometryBlob(objGeomBlob)
      TopoFactory.EndInputFeature()
      TopoFactory.EndInputGroup()


      ' Build returns the topology system; the factory's input is cleared straight after, since
      ' only TopoSys is used from here on.
      TopoSys = TopoFactory.Build(0.001, 20, i, i)

      TopoFactory.ClearAll()
      n = 0
      ' The array is first sized for every node and then trimmed to the nodes actually kept.
      ReDim intPoints(TopoSys.NodeCount - 1)
      For i = 1 To TopoSys.NodeCount
        TopoNode = TopoSys.GetNode(i)
        ' A node counted by two features is one where the source and the splitter meet; those are
        ' collected as intersection points.
        If TopoNode.FeatureCount = 2 Then
          objStorage_Service.StorageToGeometry(TopoNode.GeometryBlob, objPoint)
          intPoints(n) = objPoint.Origin
          n = n + 1
        End If
      Next
      ' With no shared nodes n is 0, and ReDim Preserve to -1 leaves an empty array.
      ReDim Preserve intPoints(n - 1)

      Dim MergeFeatureGroup As Topology.SpatialIntersections
      ' The result is read only when the intersection forms a single feature; several pieces give
      ' Nothing.
      MergeFeatureGroup = TopoSys.GetSpatialIntersections(InputGroupSource, InputGroupSplit, 8)
      If MergeFeatureGroup.Count = 1 Then
        MergeFeatureGroup.MoveFirst()
        objStorage_Service.StorageToGeometry(MergeFeatureGroup.GeometryBlob, outObj_InArea)
      Else
        outObj_InArea = Nothing
      End If


      Dim DifferentFeatureGroup As Topology.SpatialDifferences
      ' Only the splitter's group id is passed here, so the difference is taken from that group's
      ' side of the overlay.
      DifferentFeatureGroup = TopoSys.GetSpatialDifferences(InputGroupSplit)
      If DifferentFeatureGroup.Count = 1 Then
        DifferentFeatureGroup.MoveFirst()
        objStorage_Service.StorageToGeometry(DifferentFeatureGroup.GeometryBlob, outObj_OutArea)
      Else
        outObj_OutArea = Nothing
      End If

    Catch ex As System.Exception
      ExceptionHandler(ex, False)
    End Try
  End Sub

  ''' <summary>
  ''' Reports whether two geometries already in blob form have any spatial relation matching code
  ''' 216 within Tolerance. Errors are reported and count as no overlap.
  ''' </summary>
  Public Function Check_Overlap(ByVal objGeomBlob1 As Object, ByVal objGeomBlob2 As Object, ByVal Tolerance As Double) As Boolean
    Try
      Dim Topology As New Topology.TopoFactory
      Dim InputGroupSplit, InputGroupSource As Integer

      InputGroupSource = Topology.BeginInputGroup()
      Topology.BeginInputFeature()
      ' Unlike the other topology helpers, the inputs are passed straight in, so callers must
      ' supply storage blobs, not geometry objects.
      Topology.AddGeometryBlob(objGeomBlob1)
      Topology.EndInputFeature()
      Topology.EndInputGroup()


      InputGroupSplit = Topology.BeginInputGroup()
      Topology.BeginInputFeature()
      Topology.AddGeometryBlob(objGeomBlob2)
      Topology.EndInputFeature()
      Topology.EndInputGroup()

      ' The function relies only on whether at least one relation is found; the relations
      ' themselves are discarded.
      Return (Topology.GetSpatialRelations(InputGroupSource, InputGroupSplit, 216, Tolerance).Count > 0)


    Catch ex As System.Exception
      ExceptionHandler(ex, True)
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Snaps a clicked point: first to the priority object ObjUuTien if one is given, otherwise to
  ''' the first object found around the point on the map view. On success SnapedPoint is replaced by
  ''' the snapped point and SnapedType and keyPointIndex are set; on failure those outputs are left
  ''' untouched.
  ''' </summary>
  Public Function GetSnapedPoint(ByVal aMapview As Object, ByRef SnapedPoint As PBasic.point, ByRef ObjUuTien As Object, ByVal SnapType As Integer, ByRef SnapedType As Integer, ByRef SnapedGeo As Object, ByRef keyPointIndex As Integer) As Boolean
    Try
      Dim isSnapped As Boolean = False

      Dim TmpSnapedPoint As PBasic.point = Nothing
      Dim TmpSnapedType As Integer
      Dim TmpKeyIndex As Integer
      Dim vertexCategory As Integer
      Dim SnapInfo As Object = Nothing

      Dim TmpX1, TmpY1, TmpX2 As Double

      ' Maps window x = 0 and x = LocateTolerance into world coordinates; their X difference
      ' converts the pixel tolerance into map units at the current zoom. For example, a 5-pixel
      ' tolerance at 0.5 units per pixel gives 2.5.
      aMapview.WindowToWorld(0, 0, TmpX1, TmpY1, TmpY1)
      aMapview.WindowToWorld(aMapview.LocateTolerance, 0, TmpX2, TmpY1, TmpY1)

      objSnap_Service.SnapTolerance = Math.Abs(TmpX2 - TmpX1)


      objSnap_Service.SnapTypes = SnapType

      ' The priority object is tried first; the general locate below runs only if it is missing or
      ' the snap fails.
      If ObjUuTien IsNot Nothing Then
        isSnapped = objSnap_Service.SnapToGeometry(ObjUuTien, SnapedPoint, SnapedGeo, TmpSnapedPoint, TmpSnapedType, TmpY1, TmpKeyIndex, vertexCategory, SnapInfo)
      End If

      If Not isSnapped Then

        Dim SmartGeo As PBasic.PointGeometry = New PBasic.PointGeometry

        Dim LocateObject As PView.LocatedObjectsCollection = New PView.LocatedObjectsCollection

        SmartGeo.Origin.X = SnapedPoint.X
        SmartGeo.Origin.Y = SnapedPoint.Y
        SmartGeo.Origin.Z = SnapedPoint.Z


        LocateObject.Clear()
        ' A limit of -1 is passed, and the pixel tolerance matches the one used for the snap
        ' distance above.
        LocateObject.MaxNumOfObjects = -1
        objSmart_Service.PixelTolerance = aMapview.LocateTolerance
        objSmart_Service.Locate(SmartGeo, aMapview, LocateObject)

        Dim ObjID As Object = Nothing
        Dim i As Integer
        ' Located objects are tried in the order the locate service returned them, and the first
        ' successful snap wins.
        For i = 1 To LocateObject.Count
          isSnapped = objSnap_Service.SnapToLocatedObject(LocateObject.Item(i), SnapedPoint, ObjID, SnapedGeo, TmpSnapedPoint, TmpSnapedType, TmpY1, TmpKeyIndex, vertexCategory, SnapInfo)
          If isSnapped = True Then Exit For
        Next

      End If

      ' The temporaries are copied out only after a successful snap, so a failed call does not
      ' change the caller's point.
      If isSnapped Then
        SnapedPoint = TmpSnapedPoint
        SnapedType = TmpSnapedType
        keyPointIndex = TmpKeyIndex
      End If

      Return isSnapped

    Catch ex As System.Exception
      ExceptionHandler(ex, False)
      Return False
    End Try

  End Function
  ''' <summary>
  ''' Maps a snap result type to a mouse pointer code; types 1003 and 1006 share a code, as do 1 and
  ''' 2, and any type not listed returns DefaultPointer (106 unless given).
  ''' </summary>
  Public Function GetSnapMousePointer(ByVal SnapType As Integer, Optional ByVal DefaultPointer As Integer = 106) As Integer
    Select Case SnapType
      Case 0
        Return 167
      Case 1, 2
        Return 168
      Case 1001
        Return 192
      Case 1002
        Return 190
      Case 1003, 1006
        Return 191
      Case 1004
        Return 173
      Case Else
        Return DefaultPointer

    End Select
  End Function

  ''' <summary>
  ''' Builds a topology from the single geometry and returns the centroid of its first face, or
  ''' Nothing when no face forms (for example, an open polyline). When ReFormatGeometry is True and
  ''' exactly one face exists, objGeo is replaced by that face's geometry.
  ''' </summary>
  Public Function getCentroid(ByRef objGeo As Object, Optional ByVal ReFormatGeometry As Boolean = False) As PBasic.point
    Try
      Dim TopoFactory As New Topology.TopoFactory
      Dim InputGroupBoundary As Integer
      Dim BoundarySystem As Topology.TopoSystem


      Dim objGeomBlob As Object = Nothing

      Dim CentroidPoint As New PBasic.point
      Dim aFace As Topology.TopoFace
      Dim tmpI, tmpJ As Integer

      InputGroupBoundary = TopoFactory.BeginInputGroup()
      TopoFactory.BeginInputFeature()
      objStorage_Service.GeometryToStorage(objGeo, objGeomBlob)
      TopoFactory.AddGeometryBlob(objGeomBlob)
      TopoFactory.EndInputFeature()
      TopoFactory.EndInputGroup()


      ' Uses the same 0.001 tolerance as the merge and split helpers; the factory input is cleared
      ' once the system is built.
      BoundarySystem = TopoFactory.Build(0.001, 20, tmpI, tmpJ)
      TopoFactory.ClearAll()


      ' Only face 1 is used, so a geometry that builds several faces reports the centroid of just
      ' one of them.
      If BoundarySystem.FaceCount > 0 Then
        aFace = BoundarySystem.GetFace(1)

        aFace.GetCentroid(CentroidPoint.X, CentroidPoint.Y, CentroidPoint.Z)


        ' The replacement is skipped when several faces exist, so objGeo is never swapped for only
        ' part of itself.
        If ReFormatGeometry And BoundarySystem.FaceCount = 1 Then
          objStorage_Service.StorageToGeometry(aFace.GeometryBlob, objGeo)
        End If

        Return CentroidPoint
      Else
        Return Nothing
      End If

    Catch ex As System.Exception
      ExceptionHandler(ex, False)
      Return Nothing
    End Try

  End Function
  ''' <summary>
  ''' Copies the points into a temporary polygon so the geometry overload can be used; only X and Y
  ''' of the centroid are returned. Points that form no face give their first point.
  ''' </summary>
  Public Sub getCentroid(ByRef objPoly As PBasic.Points, ByRef Xcen As Double, ByRef Ycen As Double)
    Dim i As Integer
    Dim TmpPoly As New PBasic.PolygonGeometry
    For i = 1 To objPoly.Count
      TmpPoly.Points.Add(objPoly.Item(i))
    Next
    Dim CentroidPoint As PBasic.point
    CentroidPoint = getCentroid(TmpPoly, False)
    If CentroidPoint Is Nothing Then CentroidPoint = objPoly.Item(1)
    Xcen = CentroidPoint.X
    Ycen = CentroidPoint.Y
  End Sub
  ''' <summary>
  ''' Intersects the segment P1-P2 with the circle (CP, radius) in the XY plane and returns how many
  ''' intersection points lie on the segment (0, 1 or 2). Results go into IP1 and, for two hits,
  ''' IP2.
  ''' </summary>
  Public Function FindLineCircleIntersections(ByVal CP As PBasic.point, ByVal radius As Double, ByVal P1 As PBasic.point, ByVal P2 As PBasic.point, ByRef IP1 As PBasic.point, ByRef IP2 As PBasic.point) As Integer

    Dim IP1x, IP2x, IP1y, IP2y As Double

    Try

      Dim dx, dy, A, B, C, det As Double
      Dim tmpCount As Integer
      Dim mdx, mdy As Double
      Dim nSolutions As Integer
      Dim t As Double
      ' All coordinates are shifted so the circle centre is the origin; dx and dy therefore start
      ' at zero, and results are shifted back by x0 and y0.
      Dim x0 As Double = CP.X
      Dim y0 As Double = CP.Y

      Dim m1x As Double
      Dim m1y As Double

      Dim m2x As Double
      Dim m2y As Double


      dx = CP.X - x0
      dy = CP.Y - y0

      m1x = P1.X - x0
      m1y = P1.Y - y0

      m2x = P2.X - x0
      m2y = P2.Y - y0

      mdx = m2x - m1x
      mdy = m2y - m1y

      ' Substituting the line P1 + t(P2-P1) into x² + y² = r² gives At² + Bt + C = 0. For centre
      ' (0,0), r = 5, P1(-10,0), P2(10,0): A = 400, B = -400, C = 75, det = 40000, so t = 0.75 and
      ' 0.25 give x = 5 and -5.
      A = mdx * mdx + mdy * mdy
      B = 2 * (mdx * (m1x - dx) + mdy * (m1y - dy))
      C = (m1x - dx) * (m1x - dx) + (m1y - dy) * (m1y - dy) - radius * radius

      ' B*B - 4*A*C is the part of the
      ' quadratic formula in the square root.
      ' If it is < 0, there is no intersection.
      det = B * B - 4 * A * C
      ' A near-zero A means P1 and P2 coincide, so there is no direction to solve along and the
      ' result is 0.
      If (A <= 0.0000001) Or (det < 0) Then
        ' No real solutions.
        nSolutions = 0

      ElseIf det = 0 Then
        ' One solution.
        t = -B / (2 * A)
        IP1x = m1x + t * mdx
        IP1y = m1y + t * mdy
        nSolutions = 1

      Else
        ' Two solutions.
        t = (-B + Math.Sqrt(det)) / (2 * A)


        IP1x = m1x + t * mdx
        IP1y = m1y + t * mdy

        t = (-B - Math.Sqrt(det)) / (2 * A)

        IP2x = m1x + t * mdx
        IP2y = m1y + t * mdy
        nSolutions = 2
      End If


      Select Case nSolutions

        Case 0
          Return 0
        Case 1
          ' Each product is at most about zero only when the coordinate lies between the two
          ' endpoints, which limits hits to the segment, with a 1e-7 allowance.
          If ((IP1x - m1x) * (IP1x - m2x) <= 0.0000001) And ((IP1y - m1y) * (IP1y - m2y) <= 0.0000001) Then
            IP1 = New PBasic.point
            IP1.X = IP1x + x0
            IP1.Y = IP1y + y0
            Return 1
          Else
            Return 0
          End If

        Case 2

          ' tmpCount works as bit flags: 1 when the first root lies on the segment, 2 when the
          ' second does, 3 for both.
          tmpCount = 0
          If ((IP1x - m1x) * (IP1x - m2x) <= 0.0000001) And ((IP1y - m1y) * (IP1y - m2y) <= 0.0000001) Then
            IP1 = New PBasic.point
            IP1.X = IP1x + x0
            IP1.Y = IP1y + y0
            tmpCount = tmpCount + 1
          End If
          If ((IP2x - m1x) * (IP2x - m2x) <= 0.0000001) And ((IP2y - m1y) * (IP2y - m2y) <= 0.0000001) Then
            IP2 = New PBasic.point
            IP2.X = IP2x + x0
            IP2.Y = IP2y + y0
            tmpCount = tmpCount + 2
          End If


          Select Case tmpCount
            Case 0
              Return 0
            Case 1
              Return 1

            ' When only the second root lies on the segment it is moved into IP1, so a single hit
            ' is always returned in IP1.
            Case 2
              IP1 = IP2
              IP2 = Nothing
              Return 1
            Case 3
              Return 2

          End Select
      End Select


    Catch ex As System.Exception
      ExceptionHandler(ex, False)
      Return 0
    End Try


  End Function

  ''' <summary>
  ''' Intersects the two infinite lines through P11-P12 and P21-P22 in XY and returns Nothing when
  ''' they are parallel within 0.00001. For P11(0,0), P12(2,2), P21(0,2), P22(2,0): denominator = 8,
  ''' Ua_Numerator = 4, Ua = 0.5, giving (1,1).
  ''' </summary>
  Public Function FindLineIntersection(ByVal P11 As PBasic.point, ByVal P12 As PBasic.point, ByVal P21 As PBasic.point, ByVal P22 As PBasic.point) As PBasic.point
    ' Get the differences.
    Dim dx1 As Double = P12.X - P11.X
    Dim dy1 As Double = P12.Y - P11.Y
    Dim dx2 As Double = P22.X - P21.X
    Dim dy2 As Double = P22.Y - P21.Y

    ' Compute the denominator and related values.
    Dim denominator As Double = dy1 * dx2 - dx1 * dy2
    Dim Ua_Numerator, Ub_numerator As Double
    Dim Ua, Ub As Double
    ' Parallel lines.
    If Math.Abs(denominator) < 0.00001 Then Return Nothing

    ' Get the Numerators.
    Ua_Numerator = (P11.X - P21.X) * dy2 + (P21.Y - P11.Y) * dx2
    Ub_numerator = (P21.X - P11.X) * dy1 + (P11.Y - P21.Y) * dx1

    ' And find the intersection point.
    Ua = Ua_Numerator / denominator
    Ub = Ub_numerator / -denominator

    ' Return the intersection point.
    Dim Tmp As New PBasic.point
    ' Ua is not limited to 0..1, so the point may lie beyond the segment ends; Z is left at its
    ' default.
    Tmp.X = P11.X + dx1 * Ua
    Tmp.Y = P11.Y + dy1 * Ua
    Return Tmp
  End Function

  ''' <summary>
  ''' Runs a spatial intersection of each record's geometry in inRS (field InGeometryFN) against the
  ''' single boundary geometry. The output recordset carries the overlap geometry in OL_Geometry and
  ''' a status field.
  ''' </summary>
  Public Function Get_OverlapZones(ByVal objBoundary As Object, ByVal inRS As GDO.GRecordset, ByVal InGeometryFN As String) As GDO.GRecordset
    Try
      Dim SpatialIntersectionPipe As New PPipe.SpatialIntersectionPipe

      With SpatialIntersectionPipe
        .LeftGeometryFieldName = InGeometryFN
        .LeftRecordset = inRS
        ' The boundary is wrapped in a one-record in-memory recordset because the pipe works on
        ' recordsets on both sides.
        .RightRecordset = Get_InMemRecordset(objBoundary)
        .RightGeometryFieldName = "Geometry"
        .OutputGeometryFieldName = "OL_Geometry"
        .SpatialOperator = 2
        .OutputStatusFieldName = "status"
      End With

      ' The output recordset is returned as produced by the configured pipe.
      Return SpatialIntersectionPipe.OutputRecordset


    Catch ex As System.Exception
      ExceptionHandler(ex, False)
      Return Nothing
    End Try
  End Function
  ''' <summary>
  ''' Wraps one geometry in a one-record, one-field in-memory recordset whose geometry field is
  ''' named "Geometry". Get_OverlapZones depends on that field name.
  ''' </summary>
  Public Function Get_InMemRecordset(ByVal objGeometry As Object) As GDO.GRecordset
    Try
      Dim objCusDataPip As New PDBPipe.CustomDataPipe
      Dim objGFld As GDO.GField
      Dim ObjRS As GDO.GRecordset


      objGFld = objCusDataPip.CreateField()
      With objGFld
        .Name = "Geometry"
        ' Type 32 with SubType 2 is the field kind used here for the area geometry; the points
        ' recordset below uses SubType 10.
        .Type = 32
        .SubType = 2
      End With

      objCusDataPip.GFields.Append(objGFld)
      ObjRS = objCusDataPip.OutputRecordset

      With ObjRS

        .AddNew()

        objStorage_Service.SetGeometry(.GFields.Item("Geometry"), objGeometry)

        .Update()
        ' The cursor is left on the single record so consumers can read it straight away.
        .MoveFirst()

      End With

      Return ObjRS


    Catch ex As System.Exception
      ExceptionHandler(ex, False)
      Return Nothing
    End Try

  End Function

  ''' <summary>
  ''' Builds an in-memory point recordset from a text file with lines of the form name,x,y. For
  ''' example, "M1,105.5,20.3" adds a record with TenDiem "M1" and a point at (105.5, 20.3).
  ''' </summary>
  Public Function Get_InMem_PointsRec(ByVal CoodrsFile As String) As GDO.GRecordset
    Dim ObjRS As GDO.GRecordset = Nothing
    Try
      Dim objCusDataPip As New PDBPipe.CustomDataPipe
      Dim objGFld As GDO.GField


      objGFld = objCusDataPip.CreateField()
      With objGFld
        .Name = "Geometry"
        .Type = 32
        .SubType = 10
      End With

      objCusDataPip.GFields.Append(objGFld)

      objGFld = objCusDataPip.CreateField()
      With objGFld
        .Name = "TenDiem"
        .Type = 10
        .Size = 20
      End With

      objCusDataPip.GFields.Append(objGFld)


      ObjRS = objCusDataPip.OutputRecordset

      Dim Tmp_Point As PBasic.PointGeometry

      ' One point object is reused for every record; SetGeometry stores its current coordinates
      ' each time a record is added.
      Tmp_Point = New PBasic.PointGeometry


      Dim CoordsReader As System.IO.StreamReader

      Dim readStr As String

      Dim Txy As String()

      CoordsReader = New System.IO.StreamReader(CoodrsFile)

      readStr = CoordsReader.ReadLine()

      While Not readStr Is Nothing

        Txy = readStr.Split(","c)

        ' Lines without exactly three comma-separated parts, or with a non-numeric X or Y, are
        ' skipped without error.
        If (Txy.Length = 3) AndAlso (IsNumeric(Txy(1)) And IsNumeric(Txy(2))) Then
          With Tmp_Point

            ' CDbl follows the current culture, which InitializeValues sets to en-us, so
            ' coordinates must use a dot as the decimal separator.
            .Origin.X = CDbl(Txy(1))
            .Origin.Y = CDbl(Txy(2))

          End With

          With ObjRS

            .AddNew()
            .GFields.Item("TenDiem").Value = Txy(0)

            objStorage_Service.SetGeometry(.GFields.Item("Geometry"), Tmp_Point)
            .Update()


          End With
        End If

        readStr = CoordsReader.ReadLine()

      End While

      CoordsReader.Close()

      Return ObjRS

    Catch ex As System.Exception
      ' On any error the records read so far are returned, and nothing is passed to
      ' ExceptionHandler.
      Return ObjRS

    End Try


  End Function

  ''' <summary>
  ''' Returns the direction from (X1,Y1) to (X2,Y2) in degrees, counter-clockwise from the +X axis,
  ''' within 0 to 360. tmpDY is reused to hold the angle.
  ''' </summary>
  Public Function getAngleFromEndPts(ByVal X1 As Double, ByVal Y1 As Double, ByVal X2 As Double, ByVal Y2 As Double) As Double
    Dim tmpDY As Double
    Dim tmpDX As Double
    tmpDY = Y2 - Y1
    tmpDX = X2 - X1

    tmpDY = Math.Atan2(tmpDY, tmpDX) * (180.0 / Math.PI)

    ' Atan2 returns -180 to 180 degrees, so negative angles are shifted up. For example, (0,0) to
    ' (0,-1) gives -90, which becomes 270.
    If tmpDY < 0 Then
      tmpDY = tmpDY + 360
    End If

    Return tmpDY
  End Function

  Public Enum LOAI_BD
    HINH_THE = 0
    THUOC_TINH = 1
    CHUYEN_LOP = 2
    LOAI_BD_GOC = 3
  End Enum
  ''' <summary>
  ''' Copies X, Y and Z into the Point3d structure; being a structure, the result is independent of
  ''' the source point.
  ''' </summary>
  Public Function GPoint2MPoint(ByVal P As PBasic.point) As MicroStationDGN.Point3d
    Dim tmpPoint As MicroStationDGN.Point3d

    tmpPoint.X = P.X
    tmpPoint.Y = P.Y
    tmpPoint.Z = P.Z

    Return tmpPoint

  End Function
  ''' <summary>
  ''' Treats two polylines as equal when every point of each lies on some segment of the other, as
  ''' judged by objGeoMath.PointOnSegment. Direction and vertex count may differ, so A-B-C and C-A
  ''' give True when B lies on segment A-C.
  ''' </summary>
  Public Function LinesAreEqual(ByVal Line1 As PBasic.Points, ByVal Line2 As PBasic.Points) As Boolean
    Dim i, j As Integer
    Dim isOK As Boolean
    For i = 1 To Line1.Count
      isOK = False
      ' A line with one point has no segments, so any point tested against it fails; two empty
      ' lines return True.
      For j = 1 To Line2.Count - 1
        If objGeoMath.PointOnSegment(Line2.Item(j), Line2.Item(j + 1), Line1.Item(i)) Then
          isOK = True
          Exit For
        End If
      Next
      If Not isOK Then
        Return False
      End If
    Next
    For i = 1 To Line2.Count
      isOK = False
      For j = 1 To Line1.Count - 1
        If objGeoMath.PointOnSegment(Line1.Item(j), Line1.Item(j + 1), Line2.Item(i)) Then
          isOK = True
          Exit For
        End If
      Next
      If Not isOK Then
        Return False
      End If
    Next

    Return True
  End Function
  ''' <summary>
  ''' Returns True and the 1-based index of the first segment of the ring that contains aP. A point
  ''' on a shared vertex reports the earlier segment.
  ''' </summary>
  Public Function PointOnPolygon(ByVal objPoly As PBasic.Points, ByVal aP As PBasic.point, ByRef NodeIndex As Integer) As Boolean
    Dim i As Integer
    For i = 1 To objPoly.Count - 1
      If objGeoMath.PointOnSegment(objPoly.Item(i), objPoly.Item(i + 1), aP) Then
        NodeIndex = i
        Return True
      End If
    Next
    Return False
  End Function
  ''' <summary>
  ''' Checks whether the segment StartPoint-EndPoint runs along the ring, given a closed ring whose
  ''' last point repeats the first. The vertices between the two endpoint segments must lie on the
  ''' segment, walking either forward or backward around the ring.
  ''' </summary>
  Public Function LineOnPolygon(ByVal objPoly As PBasic.Points, ByVal StartPoint As PBasic.point, ByVal EndPoint As PBasic.point) As Boolean

    Dim SNodeIndex, ENodeIndex As Integer

    If PointOnPolygon(objPoly, StartPoint, SNodeIndex) And PointOnPolygon(objPoly, EndPoint, ENodeIndex) Then
      Dim i As Integer
      Dim Tmp As Integer
      ' Both endpoints on the same ring segment means the segment lies along that edge.
      If SNodeIndex = ENodeIndex Then
        Return True
      ElseIf SNodeIndex > ENodeIndex Then
        Tmp = SNodeIndex
        SNodeIndex = ENodeIndex
        ENodeIndex = Tmp

      End If
      Dim booFlag As Boolean
      booFlag = True
      ' Forward pass: every vertex after the lower segment index up to the higher one must lie on
      ' the segment.
      For i = SNodeIndex + 1 To ENodeIndex
        booFlag = objGeoMath.PointOnSegment(StartPoint, EndPoint, objPoly.Item(i)) = True
        If Not booFlag Then
          Exit For
        End If
      Next
      If booFlag Then Return True

      ' Backward pass: walks down from the lower index, wrapping round the ring, until it reaches
      ' the higher index, stopping early at the first vertex off the segment.
      booFlag = True
      i = SNodeIndex
      While (i <> ENodeIndex) And booFlag

        booFlag = objGeoMath.PointOnSegment(StartPoint, EndPoint, objPoly.Item(i)) = True
        i -= 1
        ' Wrapping to Count-1 skips the last point, which duplicates point 1 in a closed ring.
        If i = 0 Then
          i = objPoly.Count - 1
        End If

      End While

      If booFlag Then Return True
    End If

    Return False

  End Function
  ''' <summary>
  ''' Z keeps the structure's default of 0.
  ''' </summary>
  Public Function Pxy(ByVal X As Double, ByVal Y As Double) As MicroStationDGN.Point3d
    Dim P_tmp As MicroStationDGN.Point3d

    P_tmp.X = X
    P_tmp.Y = Y

    Return P_tmp
  End Function

  Public Function P_Dxy(ByVal OrgPoint As MicroStationDGN.Point3d, ByVal dx As Double, ByVal dy As Double) As MicroStationDGN.Point3d
    Dim P_tmp As New MicroStationDGN.Point3d
    P_tmp.X = OrgPoint.X + dx
    P_tmp.Y = OrgPoint.Y + dy
    Return P_tmp
  End Function
  ''' <summary>
  ''' Converts the 1-based points collection into a 0-based array, so point i lands at index i-1; an
  ''' empty collection gives an empty array.
  ''' </summary>
  Public Function Convert_GeoPoints_to_Point3Ds(ByVal Ps As PBasic.Points) As MicroStationDGN.Point3d()
    Dim P_tmp(Ps.Count - 1) As MicroStationDGN.Point3d
    Dim i As Integer

    For i = 1 To Ps.Count
      P_tmp(i - 1).X = Ps.Item(i).X
      P_tmp(i - 1).Y = Ps.Item(i).Y
      P_tmp(i - 1).Z = Ps.Item(i).Z
    Next

    Return P_tmp
  End Function
  ''' <summary>
  ''' Computes the XY bounding box by scanning all points; an empty collection gives all zeros
  ''' rather than an error.
  ''' </summary>
  Public Sub GetRange(ByVal Ps As PBasic.Points, ByRef Xmin As Double, ByRef Ymin As Double, ByRef Xmax As Double, ByRef Ymax As Double)
    Dim N As Integer
    Dim i As Integer
    N = Ps.Count
    If N = 0 Then
      Xmin = 0
      Xmax = 0
      Ymin = 0
      Ymax = 0
      Exit Sub
    End If

    Xmin = Ps.Item(1).X
    Xmax = Ps.Item(1).X

    Ymin = Ps.Item(1).Y
    Ymax = Ps.Item(1).Y
    For i = 2 To N

      If Xmin > Ps.Item(i).X Then Xmin = Ps.Item(i).X
      If Xmax < Ps.Item(i).X Then Xmax = Ps.Item(i).X
      If Ymin > Ps.Item(i).Y Then Ymin = Ps.Item(i).Y
      If Ymax < Ps.Item(i).Y Then Ymax = Ps.Item(i).Y

    Next


  End Sub
  ''' <summary>
  ''' Tries a parallel copy of the polygon at Buf_Distance toward outPoint. After each exception it
  ''' retries at 98% of the previous distance, as long as the distance stays above 60% of the
  ''' requested one. If every try fails, it returns a rectangular buffer.
  ''' </summary>
  Public Function Get_ZoneBuffer(ByVal objPoly As PBasic.PolygonGeometry, ByVal outPoint As PBasic.point, ByVal Buf_Distance As Double) As PBasic.PolygonGeometry
    Dim CopyPoly As PBasic.PolygonGeometry = Nothing
    Dim TmpDistance As Double
    TmpDistance = Buf_Distance

    ' For a distance of 10 the tries are 10, 9.8, 9.604 and so on, up to 26 attempts ending near
    ' 6.04. A zero or negative Buf_Distance fails the test at once and goes straight to the
    ' rectangle.
    While CopyPoly Is Nothing And TmpDistance > Buf_Distance * 0.6
      Try
        objGeoMath.CopyGeometryParallel(objPoly, outPoint, TmpDistance, CopyPoly)
      Catch
        CopyPoly = Nothing
        TmpDistance = TmpDistance * 0.98
      End Try

    End While
    ' The fallback uses the full requested distance, not the last reduced one.
    If CopyPoly Is Nothing Then
      CopyPoly = Get_RectBuffer(objPoly, Buf_Distance)
    End If

    Return CopyPoly
  End Function
  ''' <summary>
  ''' Returns the polygon's bounding box grown by Buf_Distance on every side, as a closed five-point
  ''' ring: lower-left, upper-left, upper-right, lower-right, lower-left. A box from 0 to 10 with
  ''' buffer 2 spans -2 to 12.
  ''' </summary>
  Public Function Get_RectBuffer(ByVal objPoly As PBasic.PolygonGeometry, ByVal Buf_Distance As Double) As PBasic.PolygonGeometry
    Dim MyPoly As New PBasic.PolygonGeometry
    Dim Tmp_Point As New PBasic.point
    Dim Xmin, Xmax, Ymin, Ymax As Double
    GetRange(objPoly.Points, Xmin, Ymin, Xmax, Ymax)

    ' One point object is moved and added repeatedly; the order of the X and Y changes produces
    ' the corners listed above.
    Tmp_Point.X = Xmin - Buf_Distance
    Tmp_Point.Y = Ymin - Buf_Distance
    MyPoly.Points.Add(Tmp_Point)
    Tmp_Point.Y = Ymax + Buf_Distance
    MyPoly.Points.Add(Tmp_Point)
    Tmp_Point.X = Xmax + Buf_Distance
    MyPoly.Points.Add(Tmp_Point)
    Tmp_Point.Y = Ymin - Buf_Distance

    MyPoly.Points.Add(Tmp_Point)
    Tmp_Point.X = Xmin - Buf_Distance

    MyPoly.Points.Add(Tmp_Point)

    Return MyPoly
  End Function

  ''' <summary>
  ''' Returns the point at the given distance from (X1,y1) in the direction of (X2,Y2). For (0,0) to
  ''' (3,4) with distance 2.5: Length 5, ratio 0.5, result (1.5, 2). A distance larger than Length
  ''' or below zero extends past the endpoints.
  ''' </summary>
  Public Sub Get_PointOnLine(ByVal X1 As Double, ByVal y1 As Double, ByVal X2 As Double, ByVal Y2 As Double, ByVal distance As Double, ByRef X As Double, ByRef Y As Double)
    Dim Length As Double

    Length = Math.Sqrt((X2 - X1) * (X2 - X1) + (Y2 - y1) * (Y2 - y1))

    X = X1 + (distance / Length) * (X2 - X1)
    Y = y1 + (distance / Length) * (Y2 - y1)

  End Sub

  ''' <summary>
  ''' Builds a closed five-point rectangle from its lower-left corner, going up, right, down and
  ''' back. For (0,0) with Height 2 and Width 3 this gives (0,0), (0,2), (3,2), (3,0), (0,0). All Z
  ''' values are 0.
  ''' </summary>
  Public Function Get_Rectangle(ByVal XLowLeft As Double, ByVal YLowLeft As Double, ByVal Height As Double, ByVal Width As Double) As MicroStationDGN.Point3d()

    Dim MyPoints(4) As MicroStationDGN.Point3d

    MyPoints(0).X = XLowLeft
    MyPoints(0).Y = YLowLeft
    MyPoints(0).Z = 0


    MyPoints(1).X = MyPoints(0).X
    MyPoints(1).Y = MyPoints(0).Y + Height
    MyPoints(1).Z = 0

    MyPoints(2).X = MyPoints(1).X + Width
    MyPoints(2).Y = MyPoints(1).Y
    MyPoints(2).Z = 0

    MyPoints(3).X = MyPoints(2).X
    MyPoints(3).Y = MyPoints(2).Y - Height
    MyPoints(3).Z = 0

    ' The fifth point repeats the first, so the ring is closed.
    MyPoints(4) = MyPoints(0)

    Return MyPoints

  End Function

  ''' <summary>
  ''' Plain 2D length that ignores Z, unlike Distance2Point.
  ''' </summary>
  Public Function LineLenght(ByVal StartPoint As PBasic.point, ByVal endPoint As PBasic.point) As Double
    Dim dh As Double

    dh = endPoint.Y - StartPoint.Y
    Dim ngang As Double
    ngang = endPoint.X - StartPoint.X

    Return Math.Sqrt(ngang * ngang + dh * dh)

  End Function
End Module

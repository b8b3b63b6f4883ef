' Draws live feedback while the mouse moves over the map during a split operation, and refreshes
' the coordinate readout. On each move the measurement overlay is cleared. While the seam is not
' finished, the code tries to snap to OUT_TDGoc_Geo, highlights the snapped segment and shows its
' lengths. It then adds feedback chosen by SplitType and SplitStep: the rubber-band seam point, a
' marked point or angle labels. SplitType, SplitStep, the stored points and the display services
' are class state set by other handlers, and once SeamLine_isFinished is set only the cursor
' changes.
Option Compare Text
Option Explicit On

Imports CSDLDiaChinh.modDatabase
Imports PBasic
Imports PClient
Imports PView

Partial Public Class frmMapWindow
  Inherits System.Windows.Forms.Form

  Private Sub MapSplitMode_MouseMove(ByVal MapviewDispatch As Object, _
                                     ByVal Button As Integer, _
                                     ByVal Key As Integer, _
                                     ByVal WindowX As Double, _
                                     ByVal WindowY As Double, ByVal WindowZ As Double, _
                                     ByVal worldX As Double, ByVal worldY As Double, ByVal worldZ As Double)
    Dim OUT_Object As Object
    Dim OUT_Node As Integer
    Dim I As Integer
    Dim itsPolyline As PBasic.LineGeometry
    Dim objPolyLine As Object ' the seam is a polygon when splitting by area
    Dim ObjSnapLayer As Integer
    Dim itsPoint As PBasic.point
    Dim DirectAngle As Double
    Dim ObjTextPoint As PBasic.TextPointGeometry
    Try
      Dim itsPointGeo As New PBasic.PointGeometry

      itsPoint = New PBasic.point
      itsPoint.X = worldX
      itsPoint.Y = worldY
      itsPoint.Z = worldZ


      ' World X and Y are shown with three decimals; for example, 1234.5 shows as "1234.500".
      txtStatus.Text = worldX.ToString("#0.000") & ", " & worldY.ToString("#0.000")

      ' The overlay is rebuilt from scratch on every move, so segments and labels from the
      ' previous cursor position do not pile up.
      If objMeaText_DisplaySvc.GeometryCount > 0 Then objMeaText_DisplaySvc.RemoveAllGeometries()
      If Not SeamLine_isFinished Then
        ' The snap call fills OUT_Node with the vertex index it hit, and the segment drawn below
        ' starts at that index.
        OUT_Node = -1
        If GetSnapedPoint(MapviewDispatch, itsPoint, OUT_TDGoc_Geo, 1023, ObjSnapLayer, OUT_Object, OUT_Node) Then

          ' A boundary is replaced by its exterior ring so that the Points lookup below runs on a
          ' ring.
          If OUT_Object.Type = "BoundaryGeometry" Then
            OUT_Object = OUT_Object.Exterior
          End If
          ' Only types starting with "Poly" get the highlight: the segment from vertex OUT_Node to
          ' OUT_Node+1, labelled with its distance from the cursor to each end.
          If OUT_Object.Type.Substring(0, 4) = "Poly" Then
            itsPolyline = New PBasic.LineGeometry
            itsPolyline.Start.X = OUT_Object.Points(OUT_Node).X
            itsPolyline.Start.Y = OUT_Object.Points(OUT_Node).Y
            itsPolyline.Start.Z = OUT_Object.Points(OUT_Node).Z
            itsPolyline.End.X = OUT_Object.Points(OUT_Node + 1).X
            itsPolyline.End.Y = OUT_Object.Points(OUT_Node + 1).Y
            itsPolyline.End.Z = OUT_Object.Points(OUT_Node + 1).Z

            objMeaText_DisplaySvc.AppendGeometry(itsPolyline, objMarkLine_Style)
            Display_LineLenght_Text(OUT_Object.Points(OUT_Node), itsPoint)
            Display_LineLenght_Text(OUT_Object.Points(OUT_Node + 1), itsPoint)
          End If
          ' A snapped cursor shape is chosen by layer, with 106 as the fallback, the same value
          ' used when nothing snaps.
          MapviewDispatch.MousePointer = GetSnapMousePointer(ObjSnapLayer, 106)
        Else
          MapviewDispatch.MousePointer = 106
        End If
        Select Case SplitType
          Case 0
            ' Moves the free end of the seam to the cursor, then labels the length from the seam's
            ' last vertex, Item(Count), to the cursor.
            Call objSeamLine_DisplaySvc.DynamicPoint(itsPoint)
            objPolyLine = objSeamLine_DisplaySvc.GetGeometry(1)
            I = objPolyLine.Points.Count
            If I > 0 Then
              Call Display_LineLenght_Text(objPolyLine.Points.Item(I), itsPoint)
            End If

          Case 1
          Case 2 'MOVE POINT ALONG ITSELF LINE
            If SplitStep = 5 And itsType > 0 Then
              ' The nearer of the two stored points is marked, and on a tie itsPoint02 wins.
              If Distance2Point(itsPoint01, itsPoint) < Distance2Point(itsPoint02, itsPoint) Then
                itsPointGeo.Origin = itsPoint01
              Else
                itsPointGeo.Origin = itsPoint02
              End If
              objMeaText_DisplaySvc.AppendGeometry(itsPointGeo, objMarkNode_Style)
            End If

          Case 3 'MOVE POINT ALONG ALLIGNMENT
            If SplitStep = 5 And itsType > 0 Then
              itsPointGeo.Origin = itsPoint01
              objMeaText_DisplaySvc.AppendGeometry(itsPointGeo, objMarkNode_Style)
            End If

          Case 4 'RELOCATION
          Case 5 'MOVE POINT IN OUT TU GIAC

            ' Type 5 uses its own digitizing service, and step 3 gets no feedback at all.
            If SplitStep <> 3 Then
              objPolyLine = objSplitType05_DigSvc.GetGeometry(1)
              I = objPolyLine.Points.Count
              If SplitStep = 2 Then
                Call Display_LineLenght_Text(objPolyLine.Points.Item(I), itsPoint)
              ElseIf SplitStep = 4 Then
                If GetSnapedPoint(MapviewDispatch, itsPoint, ObjSplitType05_Line, 1023, ObjSnapLayer, OUT_Object, OUT_Node) Then
                  If OUT_Object.type = "LineGeometry" Then
                    Call Display_LineLenght_Text(objPolyLine.Points.Item(I), itsPoint)
                    MapviewDispatch.MousePointer = GetSnapMousePointer(ObjSnapLayer, 106)
                  End If
                End If
                ' Both directions are measured from the last vertex, one toward the cursor and one
                ' back to the previous vertex. Their absolute difference is folded into 0–180, so
                ' 350 becomes 10.
                DirectAngle = Math.Abs(getAngleFromEndPts(objPolyLine.Points.Item(I).X, objPolyLine.Points.Item(I).Y, itsPoint.X, itsPoint.Y) _
                         - getAngleFromEndPts(objPolyLine.Points.Item(I).X, objPolyLine.Points.Item(I).Y, objPolyLine.Points.Item(I - 1).X, objPolyLine.Points.Item(I - 1).Y))
                If DirectAngle > 180 Then DirectAngle = 360 - DirectAngle
                ObjTextPoint = New PBasic.TextPointGeometry
                ObjTextPoint.Alignment = 8
                ObjTextPoint.Origin.X = objPolyLine.Points.Item(I).X
                ObjTextPoint.Origin.Y = objPolyLine.Points.Item(I).Y
                ObjTextPoint.Origin.Z = 0
                ObjTextPoint.text = DirectAngle.ToString("#0.00")
                objMeaText_DisplaySvc.AppendGeometry(ObjTextPoint, ObjSplitType05_TextStyle)

                ' The same text object is moved to the cursor and appended again, so the angle
                ' also appears at the cursor.
                ObjTextPoint.Origin.X = itsPoint.X
                ObjTextPoint.Origin.Y = itsPoint.Y
                objMeaText_DisplaySvc.AppendGeometry(ObjTextPoint, ObjSplitType05_TextStyle)
              End If
              objSplitType05_DigSvc.DynamicPoint(itsPoint)
            End If
        End Select
      Else
        ' Once the seam is finished, no snapping or drawing happens and only the cursor shape
        ' changes.
        MapviewDispatch.MousePointer = 126
      End If
    Catch ex As Exception
      ExceptionHandler(ex, False)
    End Try
  End Sub

End Class

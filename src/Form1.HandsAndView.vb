' Draws the clock's face expression and its three hands onto a Graphics, and handles the check
' items for clock size, opacity, staying on top, the taskbar icon and fixed screen position. The
' drawing methods share the form's centre ClineX/ClineY, radius r and colour fields. Each hand is
' projected from an angle measured clockwise from twelve o'clock and drawn in three layers: an
' offset shadow, then an outline, then a thinner inner stroke. Each size handler records
' ClockSizeDiffer and calls ChangeClockSize, which resizes the picture box and form, keeps the
' window centred and clips it to an ellipse; the handler then calls makeClock to redraw.
' Check-item groups are cleared and then one item is checked, and the choice is copied into fields
' such as ShowOpacity and ShowFix. The drawing methods rethrow errors, while the click handlers
' show them in a message box and close the form.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>時計の文字盤を作成する</summary>
    ''' <param name="Grah">描画クラス</param>
    ''' <param name="ihour">時の値</param>
    Private Sub makeClockFace(ByRef Grah As Graphics, ByVal ihour As Integer)
        ' Every size below is a fraction of r stored in an Integer, so it is rounded: with r =
        ' 100, r / 3 gives 33, and 33 / 2 gives 16 because Visual Basic rounds halves to even. Eye
        ' boxes are Wsize wide, with the left one spanning ClineX - Hsize - Wsize to ClineX -
        ' Hsize and the right one mirrored; their tops sit nHeight above ClineY. The mouth box is
        ' centred horizontally and starts nHeight below ClineY.
        Dim pnFace As Pen
        Dim nHeight As Integer
        Dim Hsize As Integer
        Dim Wsize As Integer
        Dim Vsize As Integer
        Dim Area() As Point

        Dim nY1 As Integer
        Dim nY2 As Integer

        Dim sbsPupilColor As SolidBrush
        Dim fX As Single
        Dim fY As Single
        Dim fWidth As Single

        Dim RsbsPupilColor As SolidBrush
        Dim Rfx As Single
        Dim Rfy As Single
        Dim Rfwidth As Single
        Dim RArea() As Point

        Dim Y1 As Integer
        Dim Y2 As Integer
        Dim UsbsPupilColor As SolidBrush
        Dim Ux As Single
        Dim Uy As Single
        Dim Uwidth As Single
        Dim UArea() As Point

        Dim UY1 As Integer
        Dim UY2 As Integer
        Dim UUsbsPupilColor As SolidBrush
        Dim UUx As Single
        Dim UUy As Single
        Dim UUwidth As Single


        Try


            ' clrFace is stored in the shared field even when the face is hidden, and it is chosen
            ' to contrast with the background: a black background gives white features, and any
            ' other colour gives black.
            If clrClockBack.Equals(Color.Black) Then
                clrFace = Color.White
            Else
                clrFace = Color.Black
            End If

            ' When ShowClockFace is False, nothing is drawn and no pen is created.
            If ShowClockFace = True Then
                ' This 5 px pen outlines every feature; it is disposed on both exit paths, after
                ' End Select and in Case Else.
                pnFace = New Pen(clrFace, 5)

                '時間によって書く文字が変わる
                Select Case ihour
                    ' Hours 0, 1, 6, 7 and 23: DrawArc with start 0 and sweep 180 traces the lower
                    ' half of each eye box, giving closed eyes that bulge downward; the mouth is a
                    ' flat open ellipse r / 3 wide and r / 6 high.
                    Case Is = 0, 1, 6, 7, 23
                        Wsize = r / 4
                        Hsize = r / 4
                        nHeight = r / 4
                        Vsize = r / 5
                        Grah.DrawArc(pnFace, ClineX - Hsize - Wsize, ClineY - nHeight, Wsize, Vsize, 0, 180)
                        Grah.DrawArc(pnFace, ClineX + Hsize, ClineY - nHeight, Wsize, Vsize, 0, 180)

                        Wsize = r / 3
                        Hsize = Wsize / 2
                        nHeight = r / 3
                        Vsize = r / 6
                        Grah.DrawEllipse(pnFace, ClineX - Hsize, ClineY + nHeight, Wsize, Vsize)

                    ' Hours 2 to 5 use the same closed eyes but a narrower mouth ellipse, r / 4 by
                    ' r / 5.
                    Case Is = 2, 3, 4, 5
                        Wsize = r / 4
                        Hsize = r / 4
                        nHeight = r / 4
                        Vsize = r / 5
                        Grah.DrawArc(pnFace, ClineX - Hsize - Wsize, ClineY - nHeight, Wsize, Vsize, 0, 180)
                        Grah.DrawArc(pnFace, ClineX + Hsize, ClineY - nHeight, Wsize, Vsize, 0, 180)

                        Wsize = r / 4
                        Hsize = Wsize / 2
                        nHeight = r / 3
                        Vsize = r / 5
                        Grah.DrawEllipse(pnFace, ClineX - Hsize, ClineY + nHeight, Wsize, Vsize)

                    ' Hours 8 and 9: start 180 with sweep 180 traces the upper half of each eye
                    ' box, and the mouth is only the lower half of an ellipse, an open curve
                    ' rather than a closed shape.
                    Case Is = 8, 9
                        Wsize = r / 4
                        Hsize = r / 4
                        nHeight = r / 4
                        Vsize = r / 5
                        Grah.DrawArc(pnFace, ClineX - Hsize - Wsize, ClineY - nHeight, Wsize, Vsize, 180, 180)
                        Grah.DrawArc(pnFace, ClineX + Hsize, ClineY - nHeight, Wsize, Vsize, 180, 180)

                        Wsize = r / 3
                        Hsize = Wsize / 2
                        nHeight = r / 4
                        Vsize = r / 5
                        Grah.DrawArc(pnFace, ClineX - Hsize, ClineY + nHeight, Wsize, Vsize, 0, 180)

                    ' Hours 10 and 11 keep the upper-half arc for the left eye but draw the right
                    ' eye as a three-point chevron.
                    Case Is = 10, 11
                        Wsize = r / 4
                        Hsize = r / 4
                        nHeight = r / 4
                        Vsize = r / 5
                        Grah.DrawArc(pnFace, ClineX - Hsize - Wsize, ClineY - nHeight, Wsize, Vsize, 180, 180)

                        ' nY1 is the vertical middle of the eye box and nY2 its bottom; with r =
                        ' 100 and ClineY = 200 they are 200 - 25 + 10 = 185 and 195. The chevron
                        ' runs from the box's outer top corner to its inner middle and back to its
                        ' outer bottom, so it points toward the centre.
                        nY1 = ClineY - nHeight + (Vsize / 2)
                        nY2 = ClineY - nHeight + Vsize

                        Area = New Point() _
                           {New Point(ClineX + Hsize + Wsize, ClineY - nHeight), _
                           New Point(ClineX + Hsize, nY1), _
                           New Point(ClineX + Hsize + Wsize, nY2)}

                        Grah.DrawLines(pnFace, Area)

                        Wsize = r / 3
                        Hsize = Wsize / 2
                        nHeight = r / 4
                        Vsize = r / 5
                        Grah.DrawArc(pnFace, ClineX - Hsize, ClineY + nHeight, Wsize, Vsize, 0, 180)

                    ' Hour 12 only: both eyes are r / 4 circles with filled pupils, and the mouth
                    ' is the small ellipse also used for hours 2 to 5.
                    Case Is = 12
                        Wsize = r / 4
                        Hsize = r / 4
                        nHeight = r / 4
                        Vsize = r / 4

                        Grah.DrawEllipse(pnFace, ClineX - Hsize - Wsize, ClineY - nHeight, Wsize, Vsize)
                        Grah.DrawEllipse(pnFace, ClineX + Hsize, ClineY - nHeight, Wsize, Vsize)

                        sbsPupilColor = New SolidBrush(clrFace)

                        ' fX first holds the left eye's outer offset, which is subtracted from
                        ' ClineX; it is then reused as Hsize, added to ClineX, for the right eye.
                        fX = Hsize + Wsize
                        fY = nHeight
                        ' Pupils are Vsize - r / 19 across and share the eye box's top-left
                        ' corner, so the gap is left only at the right and bottom. With r = 100
                        ' that is 25 - 5.26 = 19.74 px.
                        fWidth = Vsize - r / 19

                        Grah.FillEllipse(sbsPupilColor, ClineX - fX, ClineY - fY, fWidth, fWidth)
                        fX = Hsize
                        Grah.FillEllipse(sbsPupilColor, ClineX + fX, ClineY - fY, fWidth, fWidth)
                        sbsPupilColor.Dispose()

                        Wsize = r / 4
                        Hsize = Wsize / 2
                        nHeight = r / 3
                        Vsize = r / 5
                        Grah.DrawEllipse(pnFace, ClineX - Hsize, ClineY + nHeight, Wsize, Vsize)

                    ' Hours 13 and 14: the left eye is an open circle with one pupil, and the
                    ' right eye is the same inward chevron as for hours 10 and 11. Y1 and Y2 are
                    ' again the middle and bottom of the eye box, now with Vsize = r / 4.
                    Case Is = 13, 14
                        Wsize = r / 4
                        Hsize = r / 4
                        nHeight = r / 4
                        Vsize = r / 4

                        Grah.DrawEllipse(pnFace, ClineX - Hsize - Wsize, ClineY - nHeight, Wsize, Vsize)

                        Y1 = ClineY - nHeight + (Vsize / 2)
                        Y2 = ClineY - nHeight + Vsize

                        RArea = New Point() _
                           {New Point(ClineX + Hsize + Wsize, ClineY - nHeight), _
                           New Point(ClineX + Hsize, Y1), _
                           New Point(ClineX + Hsize + Wsize, Y2)}

                        Grah.DrawLines(pnFace, RArea)

                        RsbsPupilColor = New SolidBrush(clrFace)

                        Rfx = Hsize + Wsize
                        Rfy = nHeight
                        Rfwidth = Vsize - r / 19

                        Grah.FillEllipse(RsbsPupilColor, ClineX - Rfx, ClineY - Rfy, Rfwidth, Rfwidth)
                        RsbsPupilColor.Dispose()

                        Wsize = r / 3
                        Hsize = Wsize / 2
                        nHeight = r / 4
                        Vsize = r / 5
                        Grah.DrawArc(pnFace, ClineX - Hsize, ClineY + nHeight, Wsize, Vsize, 0, 180)

                    ' Hours 15 and 16 mirror that layout: the left eye is a chevron with its
                    ' points at the outer left edge and the inner middle, and only the right eye
                    ' gets a pupil, placed at ClineX + Hsize.
                    Case Is = 15, 16
                        Wsize = r / 4
                        Hsize = r / 4
                        nHeight = r / 4
                        Vsize = r / 4

                        UY1 = ClineY - nHeight + (Vsize / 2)
                        UY2 = ClineY - nHeight + Vsize
                        UArea = New Point() _
                           {New Point(ClineX - Hsize - Wsize, ClineY - nHeight), _
                           New Point(ClineX - Hsize, UY1), _
                           New Point(ClineX - Hsize - Wsize, UY2)}

                        Grah.DrawLines(pnFace, UArea)

                        Grah.DrawEllipse(pnFace, ClineX + Hsize, ClineY - nHeight, Wsize, Vsize)

                        UsbsPupilColor = New SolidBrush(clrFace)

                        Ux = Hsize
                        Uy = nHeight
                        Uwidth = Vsize - r / 19
                        Grah.FillEllipse(UsbsPupilColor, ClineX + Ux, ClineY - Uy, Uwidth, Uwidth)
                        UsbsPupilColor.Dispose()

                        Wsize = r / 3
                        Hsize = Wsize / 2
                        nHeight = r / 4
                        Vsize = r / 5
                        Grah.DrawArc(pnFace, ClineX - Hsize, ClineY + nHeight, Wsize, Vsize, 0, 180)

                    ' Hours 17 and 18 repeat the hour-12 eyes but use the open curved mouth of
                    ' hours 8 to 16.
                    Case Is = 17, 18
                        Wsize = r / 4
                        Hsize = r / 4
                        nHeight = r / 4
                        Vsize = r / 4

                        Grah.DrawEllipse(pnFace, ClineX - Hsize - Wsize, ClineY - nHeight, Wsize, Vsize)
                        Grah.DrawEllipse(pnFace, ClineX + Hsize, ClineY - nHeight, Wsize, Vsize)

                        UUsbsPupilColor = New SolidBrush(clrFace)

                        UUx = Hsize + Wsize
                        UUy = nHeight
                        UUwidth = Vsize - r / 19
                        Grah.FillEllipse(UUsbsPupilColor, ClineX - UUx, ClineY - UUy, UUwidth, UUwidth)
                        UUx = Hsize
                        Grah.FillEllipse(UUsbsPupilColor, ClineX + UUx, ClineY - UUy, UUwidth, UUwidth)
                        UUsbsPupilColor.Dispose()

                        Wsize = r / 3
                        Hsize = Wsize / 2
                        nHeight = r / 4
                        Vsize = r / 5
                        Grah.DrawArc(pnFace, ClineX - Hsize, ClineY + nHeight, Wsize, Vsize, 0, 180)

                    ' Hours 19 and 20 have short slanted eyes, only r / 6 above ClineY, and a tall
                    ' mouth ellipse r / 5 wide and r / 3 high.
                    Case Is = 19, 20
                        Wsize = r / 4
                        Hsize = r / 4
                        nHeight = r / 6
                        Vsize = r / 9

                        ' Two slanted strokes, each rising by Vsize (r / 9) toward the centre.
                        Grah.DrawLine(pnFace, ClineX - Hsize - Wsize, ClineY - nHeight, ClineX - Hsize, ClineY - nHeight - Vsize)
                        Grah.DrawLine(pnFace, ClineX + Hsize, ClineY - nHeight - Vsize, ClineX + Hsize + Wsize, ClineY - nHeight)

                        Wsize = r / 5
                        Hsize = Wsize / 2
                        nHeight = r / 4
                        Vsize = r / 3
                        Grah.DrawEllipse(pnFace, ClineX - Hsize, ClineY + nHeight, Wsize, Vsize)

                    ' Hours 21 and 22 draw each eye as a level line at ClineY - r / 6, with a
                    ' mouth ellipse r / 3 by r / 5.
                    Case Is = 21, 22
                        Wsize = r / 4
                        Hsize = r / 4
                        nHeight = r / 6
                        Vsize = r / 8

                        Grah.DrawLine(pnFace, ClineX - Hsize - Wsize, ClineY - nHeight, ClineX - Hsize, ClineY - nHeight)
                        Grah.DrawLine(pnFace, ClineX + Hsize, ClineY - nHeight, ClineX + Hsize + Wsize, ClineY - nHeight)

                        Wsize = r / 3
                        Hsize = Wsize / 2
                        nHeight = r / 3
                        Vsize = r / 5
                        Grah.DrawEllipse(pnFace, ClineX - Hsize, ClineY + nHeight, Wsize, Vsize)

                    ' Any ihour outside 0 to 23 draws no features. The pen is released here
                    ' because the early exit skips the Dispose after End Select.
                    Case Else
                        pnFace.Dispose()
                        Exit Sub

                End Select
                pnFace.Dispose()

            End If

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>時計の時盤を作成する</summary>
    ''' <param name="Grah">描画クラス</param>
    ''' <param name="ihour">時の値</param>
    ''' <param name="iMinute">分の値</param>
    Private Sub makeClockHour(ByRef Grah As Graphics, ByVal ihour As Integer, ByVal iMinute As Integer)
        ' The hour hand is drawn as a vector from the centre. x holds the cosine part and is
        ' subtracted from ClineY, and y holds the sine part and is added to ClineX, so 0 degrees
        ' points up and angles turn clockwise on a screen whose y grows downward.
        Dim pn As Pen
        Dim nAngle As Single
        Dim x As Single
        Dim y As Single
        Dim nRadians As Double

        Try

            ' Hours 13 to 23 fold onto 1 to 11; 12 stays 12, which gives 360 degrees and points
            ' straight up, the same as 0.
            If ihour > 12 Then
                ihour = ihour - 12
            End If

            nAngle = 30 * ihour
            '分針が動く時時針も動く
            If ClockDesignHandMotionH = AnalogConst.DESIGN_HAND_MOTION_H_AN Then
                ' With the continuous hour-hand setting, each minute adds half a degree: 3:30
                ' gives 90 + 15 = 105 degrees, halfway between the 3 and the 4.
                nAngle = nAngle + ((30 * iMinute) / 60)
            End If

            ' Dividing by 180 / pi converts degrees to the radians that Math.Cos and Math.Sin
            ' expect.
            nRadians = nAngle / 57.29577951308232

            ' The hand is r / 2 long. At 3 o'clock cos is 0 and sin is 1, so the end point is
            ' (ClineX + r / 2, ClineY).
            x = Math.Cos(nRadians) * (r - r / 2)
            y = Math.Sin(nRadians) * (r - r / 2)
            ' The 12 px shadow is drawn first, shifted 3 px right and down, so the hand drawn over
            ' it hides all but the offset edge. The same pen is then recoloured for the outline
            ' rather than creating a second one.
            pn = New Pen(clrClockShadow, 12)
            Grah.DrawLine(pn, ClineX + 3, ClineY + 3, ClineX + y + 3, ClineY - x + 3)
            pn.Color = clrHourOut
            Grah.DrawLine(pn, ClineX, ClineY, ClineX + y, ClineY - x)

            ' The 5 px inner stroke is 4 px shorter than the 12 px outline, so the outline colour
            ' shows as a border along both sides and at the tip.
            x = Math.Cos(nRadians) * (r - 4 - r / 2)
            y = Math.Sin(nRadians) * (r - 4 - r / 2)
            pn.Color = clrHour
            pn.Width = 5
            Grah.DrawLine(pn, ClineX, ClineY, ClineX + y, ClineY - x)
            pn.Dispose()

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>時計の分盤を作成する</summary>
    ''' <param name="Grah">描画クラス</param>
    ''' <param name="iMinute">分の値</param>
    Private Sub makeClockMinute(ByRef Grah As Graphics, ByVal iMinute As Integer, ByVal iSecond As Integer)
        ' The minute hand uses the same projection as the hour hand, at 6 degrees per minute and
        ' 2r / 3 long, about 66.7 px for r = 100.
        Dim pn As Pen
        Dim nAngle As Single
        Dim x As Single
        Dim y As Single
        Dim nRadians As Double

        Try

            nAngle = 6 * iMinute
            ' With the continuous minute setting, each second adds a tenth of a degree: 15 minutes
            ' 30 seconds gives 90 + 3 = 93 degrees.
            If ClockDesignHandMotionM = AnalogConst.DESIGN_HAND_MOTION_M_AN Then
                nAngle = nAngle + (6 * iSecond) / 60
            End If

            nRadians = nAngle / 57.29577951308232

            x = Math.Cos(nRadians) * (r - r / 3)
            y = Math.Sin(nRadians) * (r - r / 3)
            ' Layering matches the hour hand: a 7 px shadow, an outline in clrMinuteOut, then a 2
            ' px inner stroke 4 px shorter.
            pn = New Pen(clrClockShadow, 7)
            Grah.DrawLine(pn, ClineX + 3, ClineY + 3, ClineX + y + 3, ClineY - x + 3)
            pn.Color = clrMinuteOut
            Grah.DrawLine(pn, ClineX, ClineY, ClineX + y, ClineY - x)

            x = Math.Cos(nRadians) * (r - 4 - r / 3)
            y = Math.Sin(nRadians) * (r - 4 - r / 3)
            pn.Color = clrMinute
            pn.Width = 2
            Grah.DrawLine(pn, ClineX, ClineY, ClineX + y, ClineY - x)
            pn.Dispose()

            ' When the second hand is off, the centre cap is drawn here: a shadow disc, an 8 px
            ' outline disc and a 4 px inner dot, all centred on ClineX, ClineY. Otherwise
            ' makeClockSecond draws its own 10 px hub.
            If ClockDesignSecond = AnalogConst.DESIGN_SECOND_OFF Then
                Dim brush As New SolidBrush(clrClockShadow)
                Grah.FillEllipse(brush, ClineX - 4 + 3, ClineY - 4 + 3, 8, 8)
                brush.Color = clrMinuteOut
                Grah.FillEllipse(brush, ClineX - 4, ClineY - 4, 8, 8)
                brush.Color = clrMinute
                Grah.FillEllipse(brush, ClineX - 2, ClineY - 2, 4, 4)
                brush.Dispose()

            End If

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>時計の秒盤を作成する</summary>
    ''' <param name="Grah">描画クラス</param>
    ''' <param name="iSecond">秒の値</param>
    Private Sub makeClockSecond(ByRef Grah As Graphics, ByVal iSecond As Integer)
        ' The second hand is drawn at 6 degrees per second and 3r / 4 long, followed by a short
        ' tail pointing the opposite way.
        Dim nAngle As Single
        Dim hx As Single
        Dim hy As Single
        Dim nRadians As Double
        Dim pn As Pen
        Dim brush As SolidBrush

        Try
            nAngle = 6 * iSecond
            nRadians = nAngle / 57.29577951308232

            hx = Math.Cos(nRadians) * (r - r * 1 / 4)
            hy = Math.Sin(nRadians) * (r - r * 1 / 4)
            pn = New Pen(clrClockShadow, 3)
            Grah.DrawLine(pn, ClineX + 3, ClineY + 3, ClineX + 3 + hy, ClineY - hx + 3)
            pn.Color = clrSecond
            pn.Width = 2
            Grah.DrawLine(pn, ClineX, ClineY, ClineX + hy, ClineY - hx)

            ' Adding 180 degrees points the tail straight away from the hand: at 15 seconds the
            ' hand points to 3 o'clock and the r / 9 tail points to 9 o'clock.
            Dim nAngle2 As Single = 6 * iSecond + 180
            Dim nRadians2 As Double = nAngle2 / 57.29577951308232

            Dim mx As Single = Math.Cos(nRadians2) * (r / 9)
            Dim my As Single = Math.Sin(nRadians2) * (r / 9)
            ' The tail's 4 px pen is wider than the 2 px hand. Its shadow is again drawn first so
            ' the coloured stroke lies on top.
            pn.Color = clrClockShadow
            pn.Width = 4
            Grah.DrawLine(pn, ClineX + 3, ClineY + 3, ClineX + 3 + my, ClineY - mx + 3)
            pn.Color = clrSecond
            Grah.DrawLine(pn, ClineX, ClineY, ClineX + my, ClineY - mx)
            pn.Dispose()

            ' The 10 px hub is drawn last so it covers the point where the hand and tail meet,
            ' with its shadow 3 px down and to the right.
            brush = New SolidBrush(clrClockShadow)
            Grah.FillEllipse(brush, ClineX - 5 + 3, ClineY - 5 + 3, 10, 10)
            brush.Color = clrSecond
            Grah.FillEllipse(brush, ClineX - 5, ClineY - 5, 10, 10)
            brush.Dispose()

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>大きさのチェック項目を外す</summary>
    Private Sub ClrSizeCheck()

        ' Clears all five size items so that each size handler can then check exactly one.
        Csize40.Checked = False
        Csize35.Checked = False
        Csize30.Checked = False
        Csize25.Checked = False
        Csize20.Checked = False

    End Sub

    ''' <summary>大きさを変更する</summary>
    ''' <param name="chgSizeValue">変更する大きさの変化量</param>
    ''' <param name="MoveVecFlg">位置移動フラグ 0:なし 1:大きくなる場合 2:小さくなる場合</param>
    Private Sub ChangeClockSize(ByVal chgSizeValue As Integer, ByVal MoveVecFlg As Integer)
        Try
            ' Sizes come from the stored base values, not the current ones, so chgSizeValue is an
            ' absolute reduction: 0 restores the base size, and 200 takes 200 px off both the
            ' width and height of the picture box and the form.
            pcb.Height = PicHeight - chgSizeValue
            pcb.Width = PicWidth - chgSizeValue

            Me.Height = FormHeight - chgSizeValue
            Me.Width = FormWidth - chgSizeValue

            ' The window moves by half the change in clock size so its centre stays in place. As
            ' the click handlers use it, flag 1 comes with a smaller new size: going from 400 to
            ' 350 px adds (400 - 350) / 2 = 25 to Left and Top. Flag 2 comes with a larger size
            ' and moves the window up and left by half the growth; any other flag leaves the
            ' window where it is.
            If MoveVecFlg = 1 Then
                Me.Left = Me.Left + (NowClockSize - (PicHeight - chgSizeValue)) / 2
                Me.Top = Me.Top + (NowClockSize - (PicHeight - chgSizeValue)) / 2
            ElseIf MoveVecFlg = 2 Then
                Me.Left = Me.Left - ((PicHeight - chgSizeValue) - NowClockSize) / 2
                Me.Top = Me.Top - ((PicHeight - chgSizeValue) - NowClockSize) / 2
            End If

            Dim nWidth As Integer
            Dim nHeight As Integer
            Dim gp As New Drawing2D.GraphicsPath

            ' The clipping ellipse shrinks by the same amount as the picture box and keeps its
            ' fixed start point pathStartX, pathStartY, so the window's visible shape follows the
            ' new size.
            nWidth = pathWidth - chgSizeValue
            nHeight = pathHeight - chgSizeValue
            gp.AddEllipse(pathStartX, pathStartY, nWidth, nHeight)
            ' NowClockSize is updated only after the move above, because that move needs the
            ' previous size.
            NowClockSize = pcb.Height
            Me.Region = New Region(gp)
            gp.Dispose()
            ' Refresh makes the picture box repaint at its new size.
            pcb.Refresh()

        Catch ex As Exception

            Throw ex

        End Try
    End Sub

    ''' <summary>時計の表示サイズを40%にする</summary>
    Private Sub Csize40_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                       Handles Csize40.Click

        ' 40% is the base size with no reduction, so every other size is smaller. Flag 2 is always
        ' used, which moves the window up and left by half the growth; the move is zero after a
        ' previous call that already set 40%.
        Try
            ClrSizeCheck()
            Csize40.Checked = True
            ClockSizeDiffer = 0
            ChangeClockSize(ClockSizeDiffer, 2)
            makeClock()

        Catch ex As Exception

            ' Any failure while resizing or redrawing is shown in a message box, and then the form
            ' is closed.
            MessageBox.Show(AnalogConst.MSG_MESSAGE_ERR_SYSTEM + vbNewLine + ex.Message, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()

        End Try

    End Sub

    ''' <summary>時計の表示サイズを35%にする</summary>
    Private Sub Csize35_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                       Handles Csize35.Click
        Dim nMoveVecFlg As Integer
        Try

            ClrSizeCheck()
            Csize35.Checked = True
            ' The previous ClockSizeDiffer decides the direction. A value below 50 was a larger
            ' clock, so this is a shrink (flag 1); 50 or more means the clock grows or stays the
            ' same size, and if it stays the move works out to zero.
            If ClockSizeDiffer < 50 Then
                nMoveVecFlg = 1
            Else
                nMoveVecFlg = 2
            End If
            ClockSizeDiffer = 50
            ChangeClockSize(ClockSizeDiffer, nMoveVecFlg)
            makeClock()

        Catch ex As Exception

            MessageBox.Show(AnalogConst.MSG_MESSAGE_ERR_SYSTEM + vbNewLine + ex.Message, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()

        End Try

    End Sub

    ''' <summary>時計の表示サイズを30%にする</summary>
    Private Sub Csize30_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                       Handles Csize30.Click
        Dim nMoveVecFlg As Integer

        Try
            ClrSizeCheck()
            Csize30.Checked = True
            ' Same rule as the 35% handler with a reduction of 100: a previous value below 100
            ' means the clock shrinks.
            If ClockSizeDiffer < 100 Then
                nMoveVecFlg = 1
            Else
                nMoveVecFlg = 2
            End If
            ClockSizeDiffer = 100
            ChangeClockSize(ClockSizeDiffer, nMoveVecFlg)
            makeClock()

        Catch ex As Exception

            MessageBox.Show(AnalogConst.MSG_MESSAGE_ERR_SYSTEM + vbNewLine + ex.Message, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()

        End Try

    End Sub

    ''' <summary>時計の表示サイズを25%にする</summary>
    Private Sub Csize25_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                       Handles Csize25.Click
        Dim nMoveVecFlg As Integer

        Try
            ClrSizeCheck()
            Csize25.Checked = True

            ' Reduction 150: a previous value below 150 means a shrink; otherwise the window is
            ' moved as for growth.
            If ClockSizeDiffer < 150 Then
                nMoveVecFlg = 1
            Else
                nMoveVecFlg = 2
            End If
            ClockSizeDiffer = 150
            ChangeClockSize(ClockSizeDiffer, nMoveVecFlg)
            makeClock()

        Catch ex As Exception

            MessageBox.Show(AnalogConst.MSG_MESSAGE_ERR_SYSTEM + vbNewLine + ex.Message, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()

        End Try

    End Sub

    ''' <summary>時計の表示サイズを20%にする</summary>
    Private Sub Csize20_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                       Handles Csize20.Click
        Try
            ClrSizeCheck()
            Csize20.Checked = True
            ' 200 is the largest reduction, so the clock can only shrink or stay the same, and
            ' flag 1 is always used.
            ClockSizeDiffer = 200
            ChangeClockSize(ClockSizeDiffer, 1)
            makeClock()

        Catch ex As Exception

            MessageBox.Show(AnalogConst.MSG_MESSAGE_ERR_SYSTEM + vbNewLine + ex.Message, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()

        End Try

    End Sub

    ''' <summary>時計を前面に表示する</summary>
    Private Sub cmdForeFront_Click(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
                            Handles cmdForeFront.Click

        ' This toggles: the current check state decides the new one, and Me.TopMost, the check
        ' mark and ShowTopMost are always set together.
        If cmdForeFront.Checked = True Then
            Me.TopMost = False
            cmdForeFront.Checked = False
            ShowTopMost = False
        Else
            Me.TopMost = True
            cmdForeFront.Checked = True
            ShowTopMost = True
        End If

    End Sub

    ''' <summary>タスクバーに時計を表示する</summary>
    Private Sub cmdTaskBarIcon_Click(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs) _
                              Handles cmdTaskBarIcon.Click

        ' Toggles the visibility of DesiNotifyIcon in the same way. The result is then copied into
        ' WorkShowTaskBarIcon as well, so both fields agree after every click.
        If cmdTaskBarIcon.Checked = True Then
            cmdTaskBarIcon.Checked = False
            DesiNotifyIcon.Visible = False
            ShowTaskBarIcon = False
        Else
            cmdTaskBarIcon.Checked = True
            DesiNotifyIcon.Visible = True
            ShowTaskBarIcon = True

        End If

        WorkShowTaskBarIcon = ShowTaskBarIcon

    End Sub

    ''' <summary>透過度のチェック項目を外す</summary>
    Private Sub ClrSkeletonCheck()

        ' Clears all five opacity items; each opacity handler calls this first and then checks its
        ' own item.
        cmdSkeletonNoing.Checked = False
        cmdSkeletonStrong.Checked = False
        cmdSkeletonNormal.Checked = False
        cmdSkeletonLight.Checked = False
        cmdSkeletonMostLight.Checked = False

    End Sub

    ''' <summary>透過度を無しにする</summary>
    Private Sub cmdSkeletonNoing_Click(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) _
                                Handles cmdSkeletonNoing.Click

        ClrSkeletonCheck()
        cmdSkeletonNoing.Checked = True
        ' Opacity 1 is fully opaque; the other handlers use 0.85, 0.65, 0.45 and 0.25, each paired
        ' with its own ShowOpacity constant.
        Me.Opacity = 1
        ShowOpacity = AnalogConst.SHOW_OPACITY_NOTHING

    End Sub

    ''' <summary>不透明度を濃にする</summary>
    Private Sub cmdSkeletonStrong_Click(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) _
                                  Handles cmdSkeletonStrong.Click

        ClrSkeletonCheck()
        cmdSkeletonStrong.Checked = True
        Me.Opacity = 0.85
        ShowOpacity = AnalogConst.SHOW_OPACITY_STRONG

    End Sub

    ''' <summary>不透明度を中にする</summary>
    Private Sub cmdSkeletonNormal_Click(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) _
                                  Handles cmdSkeletonNormal.Click

        ClrSkeletonCheck()
        cmdSkeletonNormal.Checked = True
        Me.Opacity = 0.65
        ShowOpacity = AnalogConst.SHOW_OPACITY_NORMAL

    End Sub

    ''' <summary>不透明度を淡にする</summary>
    Private Sub cmdSkeletonLight_Click(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) _
                                Handles cmdSkeletonLight.Click
        ClrSkeletonCheck()
        cmdSkeletonLight.Checked = True
        Me.Opacity = 0.45
        ShowOpacity = AnalogConst.SHOW_OPACITY_LIGHT

    End Sub

    ''' <summary>不透明度を薄にする</summary>
    Private Sub cmdSkeletonMostLight_Click(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) _
                                    Handles cmdSkeletonMostLight.Click
        ClrSkeletonCheck()
        cmdSkeletonMostLight.Checked = True
        ' 0.25 is the lowest opacity among the five handlers.
        Me.Opacity = 0.25
        ShowOpacity = AnalogConst.SHOW_OPACITY_MOSTLIGHT

    End Sub

    ''' <summary>表示位置固定のチェック項目を外す</summary>
    Private Sub ClrShowFixCheck()

        ' Clears all six position items, including the right-down one, before a handler checks its
        ' own item.
        cmdShowFixOff.Checked = False
        cmdShowFixOn.Checked = False
        cmdShowFixLeftUp.Checked = False
        cmdShowFixLeftDown.Checked = False
        cmdShowFixRightDown.Checked = False
        cmdShowFixRightUp.Checked = False

    End Sub

    ''' <summary>表示位置固定のOffにする</summary>
    Private Sub cmdShowFixOff_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) _
                             Handles cmdShowFixOff.Click

        ' The Off and On handlers change only the flags and check marks; neither one moves the
        ' window.
        ShowFixFlg = False
        ShowFix = AnalogConst.SHOW_FIX_OFF
        ClrShowFixCheck()
        cmdShowFixOff.Checked = True

    End Sub

    ''' <summary>表示位置固定のOnにする</summary>
    Private Sub cmdShowFixOn_Click(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
                            Handles cmdShowFixOn.Click

        ShowFixFlg = True
        ShowFix = AnalogConst.SHOW_FIX_ON
        ClrShowFixCheck()
        cmdShowFixOn.Checked = True

    End Sub

    ''' <summary>表示位置固定の左上固定</summary>
    Private Sub cmdShowFixLeftUp_Click(ByVal sender As System.Object, _
                                      ByVal e As System.EventArgs) _
                               Handles cmdShowFixLeftUp.Click

        Try

            ' Left and Top both become -SIZE_FIXED_SPACE, the same offset from the screen's
            ' top-left corner on each axis.
            Me.Left = -AnalogConst.SIZE_FIXED_SPACE
            Me.Top = -AnalogConst.SIZE_FIXED_SPACE

            ' The corner positions set the same ShowFixFlg as the On item, with ShowFix recording
            ' which corner was chosen.
            ShowFixFlg = True
            ShowFix = AnalogConst.SHOW_FIX_LEFT_UP
            ClrShowFixCheck()
            cmdShowFixLeftUp.Checked = True

        Catch ex As Exception

            MessageBox.Show(AnalogConst.MSG_MESSAGE_ERR_SYSTEM + vbNewLine + ex.Message, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()

        End Try

    End Sub

    ''' <summary>表示位置固定の右上固定</summary>
    Private Sub cmdShowFixRightUp_Click(ByVal sender As System.Object, _
                                        ByVal e As System.EventArgs) _
                                 Handles cmdShowFixRightUp.Click

        Try

            ' Left is set so the window's right edge lands at the screen width plus
            ' SIZE_FIXED_SPACE, the mirror of the left-side offset: with a 1920 px primary screen
            ' and a 300 px window, Left is 1620 plus SIZE_FIXED_SPACE. Bounds covers the whole
            ' primary screen, not its working area.
            Me.Left = Screen.PrimaryScreen.Bounds.Width - Me.Width + AnalogConst.SIZE_FIXED_SPACE
            Me.Top = -AnalogConst.SIZE_FIXED_SPACE

            ShowFixFlg = True
            ShowFix = AnalogConst.SHOW_FIX_RIGHT_UP
            ClrShowFixCheck()
            cmdShowFixRightUp.Checked = True

        Catch ex As Exception

            MessageBox.Show(AnalogConst.MSG_MESSAGE_ERR_SYSTEM + vbNewLine + ex.Message, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()

        End Try

    End Sub

    ''' <summary>表示位置固定の左下固定</summary>
    Private Sub cmdShowFixLeftDown_Click(ByVal sender As System.Object, _
                                        ByVal e As System.EventArgs) _
                                 Handles cmdShowFixLeftDown.Click

        Try

            Me.Left = -AnalogConst.SIZE_FIXED_SPACE
            ' Top is the screen height minus the form height plus SIZE_FIXED_SPACE, so the bottom
            ' edge sits the same offset beyond the screen's bottom as the left edge does beyond
            ' its left.
            Me.Top = Screen.PrimaryScreen.Bounds.Height - Me.Height + AnalogConst.SIZE_FIXED_SPACE

            ShowFixFlg = True
            ShowFix = AnalogConst.SHOW_FIX_LEFT_DOWN
            ClrShowFixCheck()
            cmdShowFixLeftDown.Checked = True

        Catch ex As Exception

            MessageBox.Show(AnalogConst.MSG_MESSAGE_ERR_SYSTEM + vbNewLine + ex.Message, AnalogConst.MSG_TITLE_NAME_COMMON, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()

        End Try

    End Sub

End Class

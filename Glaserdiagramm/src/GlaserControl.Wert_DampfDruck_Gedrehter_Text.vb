' Converts temperatures to vapour-pressure values by linear interpolation in a fixed table, draws
' text rotated about an anchor point, copies one of three diagram layers to the clipboard, and
' releases the control's designer components. These are helpers of the same UserControl and do not
' call each other. The rotated-text routine borrows the caller's Graphics, changes its transform
' and puts the old one back before returning. The clipboard handlers read the current Image of the
' PictureBoxes Grafik_Temp, Grafik_Tau and Grafik_Dunst. With Option Strict Off, Double literals
' such as 30.9 are narrowed to Single without casts.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Partial Public Class GlaserControl
  Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Looks up the one-degree segment that contains Wert_Temp and interpolates linearly between
    ''' its two table points. Only inputs from -20.9 to 30.9 give a table-based value, and anything
    ''' outside that range returns 0.
    ''' </summary>
    Public Function Wert_DampfDruck(ByVal Wert_Temp As Single) As Single

        'Umrechnung der Temperatuer in Dampfdruck in anlehnung an Magnusformel
        'anschließend eine interpolierung mit den parametern von dem haufen ifs aus Temp in Dampfdruck darstellen
        Dim _Temp1, _Temp2, _Dampf1, _Dampf2, a, b, c As Single

        ' Select Case takes the first matching case from the top, so a whole-degree value that
        ' ends one range and starts the next goes to the higher segment. For example, 29 matches
        ' "29 To 30" before "28 To 29". Both neighbouring segments give the same table value at
        ' that point, so the result does not depend on which one is chosen.
        Select Case Wert_Temp
            ' Out-of-range inputs get a zero-height segment of width 1, so c becomes 0 and the
            ' result is exactly 0 instead of an extrapolated value. The Single argument is widened
            ' to Double for this comparison, so a Single 30.9 (about 30.8999996) does not match
            ' here and falls into the next case.
            Case Is > 30.9
                _Temp1 = 0
                _Temp2 = 1
                _Dampf1 = 0
                _Dampf2 = 0
            ' The top segment spans only 0.9 degrees, so b is 0.9 here and not 1.
            Case 30 To 30.9
                _Temp1 = 30
                _Temp2 = 30.9
                _Dampf1 = 4244
                _Dampf2 = 4469
            Case 29 To 30
                _Temp1 = 29
                _Temp2 = 30
                _Dampf1 = 4006
                _Dampf2 = 4244
            Case 28 To 29
                _Temp1 = 28
                _Temp2 = 29
                _Dampf1 = 3781
                _Dampf2 = 4006
            Case 27 To 28
                _Temp1 = 27
                _Temp2 = 28
                _Dampf1 = 3566
                _Dampf2 = 3781
            Case 26 To 27
                _Temp1 = 26
                _Temp2 = 27
                _Dampf1 = 3362
                _Dampf2 = 3566
            Case 25 To 26
                _Temp1 = 25
                _Temp2 = 26
                _Dampf1 = 3169
                _Dampf2 = 3362
            Case 24 To 25
                _Temp1 = 24
                _Temp2 = 25
                _Dampf1 = 2985
                _Dampf2 = 3169
            Case 23 To 24
                _Temp1 = 23
                _Temp2 = 24
                _Dampf1 = 2810
                _Dampf2 = 2985
            Case 22 To 23
                _Temp1 = 22
                _Temp2 = 23
                _Dampf1 = 2645
                _Dampf2 = 2810
            Case 21 To 22
                _Temp1 = 21
                _Temp2 = 22
                _Dampf1 = 2487
                _Dampf2 = 2645
            Case 20 To 21
                _Temp1 = 20
                _Temp2 = 21
                _Dampf1 = 2340
                _Dampf2 = 2487
            Case 19 To 20
                _Temp1 = 19
                _Temp2 = 20
                _Dampf1 = 2197
                _Dampf2 = 2340
            Case 18 To 19
                _Temp1 = 18
                _Temp2 = 19
                _Dampf1 = 2065
                _Dampf2 = 2197
            Case 17 To 18
                _Temp1 = 17
                _Temp2 = 18
                _Dampf1 = 1937
                _Dampf2 = 2065
            Case 16 To 17
                _Temp1 = 16
                _Temp2 = 17
                _Dampf1 = 1818
                _Dampf2 = 1937
            Case 15 To 16
                _Temp1 = 15
                _Temp2 = 16
                _Dampf1 = 1706
                _Dampf2 = 1818
            Case 14 To 15
                _Temp1 = 14
                _Temp2 = 15
                _Dampf1 = 1599
                _Dampf2 = 1706
            Case 13 To 14
                _Temp1 = 13
                _Temp2 = 14
                _Dampf1 = 1498
                _Dampf2 = 1599
            Case 12 To 13
                _Temp1 = 12
                _Temp2 = 13
                _Dampf1 = 1403
                _Dampf2 = 1498
            Case 11 To 12
                _Temp1 = 11
                _Temp2 = 12
                _Dampf1 = 1312
                _Dampf2 = 1403
            Case 10 To 11
                _Temp1 = 10
                _Temp2 = 11
                _Dampf1 = 1228
                _Dampf2 = 1312
            Case 9 To 10
                _Temp1 = 9
                _Temp2 = 10
                _Dampf1 = 1148
                _Dampf2 = 1228
            Case 8 To 9
                _Temp1 = 8
                _Temp2 = 9
                _Dampf1 = 1073
                _Dampf2 = 1148
            Case 7 To 8
                _Temp1 = 7
                _Temp2 = 8
                _Dampf1 = 1002
                _Dampf2 = 1073
            Case 6 To 7
                _Temp1 = 6
                _Temp2 = 7
                _Dampf1 = 935
                _Dampf2 = 1002
            Case 5 To 6
                _Temp1 = 5
                _Temp2 = 6
                _Dampf1 = 872
                _Dampf2 = 935
            Case 4 To 5
                _Temp1 = 4
                _Temp2 = 5
                _Dampf1 = 813
                _Dampf2 = 872
            Case 3 To 4
                _Temp1 = 3
                _Temp2 = 4
                _Dampf1 = 759
                _Dampf2 = 813
            Case 2 To 3
                _Temp1 = 2
                _Temp2 = 3
                _Dampf1 = 705
                _Dampf2 = 759
            Case 1 To 2
                _Temp1 = 1
                _Temp2 = 2
                _Dampf1 = 657
                _Dampf2 = 705
            ' A value of exactly 0 is caught here before the "-1 To 0" case, so it returns the
            ' 0-degree table value from this segment.
            Case 0 To 1
                _Temp1 = 0
                _Temp2 = 1
                _Dampf1 = 611
                _Dampf2 = 657

            Case -1 To 0
                _Temp1 = -1
                _Temp2 = 0
                _Dampf1 = 562
                _Dampf2 = 611
            Case -2 To -1
                _Temp1 = -2
                _Temp2 = -1
                _Dampf1 = 517
                _Dampf2 = 562
            Case -3 To -2
                _Temp1 = -3
                _Temp2 = -2
                _Dampf1 = 476
                _Dampf2 = 517
            Case -4 To -3
                _Temp1 = -4
                _Temp2 = -3
                _Dampf1 = 437
                _Dampf2 = 476
            Case -5 To -4
                _Temp1 = -5
                _Temp2 = -4
                _Dampf1 = 401
                _Dampf2 = 437
            Case -6 To -5
                _Temp1 = -6
                _Temp2 = -5
                _Dampf1 = 368
                _Dampf2 = 401
            Case -7 To -6
                _Temp1 = -7
                _Temp2 = -6
                _Dampf1 = 337
                _Dampf2 = 368
            Case -8 To -7
                _Temp1 = -8
                _Temp2 = -7
                _Dampf1 = 310
                _Dampf2 = 337
            Case -9 To -8
                _Temp1 = -9
                _Temp2 = -8
                _Dampf1 = 284
                _Dampf2 = 310
            Case -10 To -9
                _Temp1 = -10
                _Temp2 = -9
                _Dampf1 = 260
                _Dampf2 = 284
            Case -11 To -10
                _Temp1 = -11
                _Temp2 = -10
                _Dampf1 = 237
                _Dampf2 = 260
            Case -12 To -11
                _Temp1 = -12
                _Temp2 = -11
                _Dampf1 = 217
                _Dampf2 = 237
            Case -13 To -12
                _Temp1 = -13
                _Temp2 = -12
                _Dampf1 = 198
                _Dampf2 = 217
            Case -14 To -13
                _Temp1 = -14
                _Temp2 = -13
                _Dampf1 = 181
                _Dampf2 = 198
            Case -15 To -14
                _Temp1 = -15
                _Temp2 = -14
                _Dampf1 = 165
                _Dampf2 = 181
            Case -16 To -15
                _Temp1 = -16
                _Temp2 = -15
                _Dampf1 = 150
                _Dampf2 = 165
            Case -17 To -16
                _Temp1 = -17
                _Temp2 = -16
                _Dampf1 = 137
                _Dampf2 = 150
            Case -18 To -17
                _Temp1 = -18
                _Temp2 = -17
                _Dampf1 = 125
                _Dampf2 = 137
            Case -19 To -18
                _Temp1 = -19
                _Temp2 = -18
                _Dampf1 = 114
                _Dampf2 = 125
            Case -20 To -19
                _Temp1 = -20
                _Temp2 = -19
                _Dampf1 = 103
                _Dampf2 = 114
            ' The bottom segment also spans only 0.9 degrees. Example: -20.5 gives a = 0.4, b =
            ' 0.9 and c = 9, so the result is 94 + 4 = 98.
            Case -20.9 To -20
                _Temp1 = -20.9
                _Temp2 = -20
                _Dampf1 = 94
                _Dampf2 = 103

            ' This mirrors the upper out-of-range case and also returns 0.
            Case Is < -20.9
                _Temp1 = 0
                _Temp2 = 1
                _Dampf1 = 0
                _Dampf2 = 0
        End Select
        ' The result is Dampf1 + (Wert_Temp - Temp1) / (Temp2 - Temp1) * (Dampf2 - Dampf1).
        ' Example: 20.5 selects the 20..21 segment with a = 0.5, b = 1 and c = 147, which gives
        ' 2340 + 73.5 = 2413.5.
        a = Wert_Temp - _Temp1
        b = _Temp2 - _Temp1
        c = _Dampf2 - _Dampf1
        Wert_DampfDruck = (_Dampf1 + ((a / b) * c))
        Exit Function

    End Function

#Region " Gedrehter Text"

    '----------------------------------------------------
    'Zeichnet einen String um den Winkel rotatedAngle ausgehend von der
    'bei x/y gesetzten Ecke bzw. Kante. Diese wird mittels des XYPosition
    'übergebenen Enumerationswerts festgelegt.
    '----------------------------------------------------
    Private Sub DrawRotatedString(ByVal s As String, ByVal gr As Graphics, _
      ByVal fnt As Font, ByVal br As Brush, ByVal x As Single, _
      ByVal y As Single, ByVal angle As Single, ByVal pos As XYPosition)

        ' The StringFormat defaults to Near alignment on both axes, which anchors the upper-left
        ' corner of the text at x/y. The two Select blocks below change only the axes that the
        ' XYPosition value requires. This object is disposed at the end of the method.
        Dim sf As StringFormat = StringFormat.GenericTypographic
        ' Reading Graphics.Transform returns a copy of the current matrix. It is kept so the
        ' caller's transform can be restored afterwards, and this copy is disposed once it has
        ' been written back.
        Dim matrix As Matrix = gr.Transform

        ' LineAlignment sets the vertical anchor. The Upper positions are not listed because they
        ' keep the default Near alignment.
        Select Case pos
            Case XYPosition.CenterLeft, XYPosition.CenterMiddle, _
            XYPosition.CenterRight
                sf.LineAlignment = StringAlignment.Center
            Case XYPosition.LowerLeft, XYPosition.LowerMiddle, _
            XYPosition.LowerRight
                sf.LineAlignment = StringAlignment.Far
        End Select

        ' Alignment sets the horizontal anchor. The Left positions keep the default Near
        ' alignment.
        Select Case pos
            Case XYPosition.UpperRight, XYPosition.CenterRight, _
            XYPosition.LowerRight
                sf.Alignment = StringAlignment.Far
            Case XYPosition.UpperMiddle, XYPosition.CenterMiddle, _
            XYPosition.LowerMiddle
                sf.Alignment = StringAlignment.Center
        End Select

        ' Clearing the transform first means x and y are taken in untransformed coordinates,
        ' whatever transform the caller had set.
        gr.ResetTransform()
        gr.TranslateTransform(x, y)
        ' Each call prepends its matrix, so the text is rotated about its own anchor by angle
        ' degrees and then moved to x/y. If the translate and rotate calls were swapped, the x/y
        ' offset itself would be rotated.
        gr.RotateTransform(angle)
        gr.DrawString(s, fnt, br, 0, 0, sf)
        ' Putting the saved matrix back leaves the Graphics as the caller had it, so later drawing
        ' on the same Graphics is not shifted or rotated.
        gr.Transform = matrix
        matrix.Dispose()
        sf.Dispose()

    End Sub

#End Region

    Private Sub ButtonDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ButtonDruck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    'kopiert den Inhalt der PictureBox in die Zwischenablage (eine Schicht des Diagramms)
    Private Sub Menu_Zwischenablage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Zwischenablage1.Click

        ' Clearing first means that if SetImage throws, for example because Image is Nothing, the
        ' clipboard is left empty rather than keeping older content.
        Clipboard.Clear()
        Clipboard.SetImage(Grafik_Temp.Image)

    End Sub

    'kopiert den Inhalt der PictureBox in die Zwischenablage (eine Schicht des Diagramms)
    Private Sub Menu_Zwischenablage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Zwischenablage2.Click

        ' This works the same way as the handler above, but for the Grafik_Tau layer.
        Clipboard.Clear()
        Clipboard.SetImage(Grafik_Tau.Image)

    End Sub

    'kopiert den Inhalt der PictureBox in die Zwischenablage (eine Schicht des Diagramms)
    Private Sub Menu_Zwischenablage3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Zwischenablage3.Click

        ' This works the same way as the handler above, but for the Grafik_Dunst layer.
        Clipboard.Clear()
        Clipboard.SetImage(Grafik_Dunst.Image)

    End Sub

    ' Von der UserControl überschriebene Methode "Dispose" zum Bereinigen 
    ' der Komponentenliste.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The designer components are released only on an explicit Dispose call (disposing is
        ' True), never from finalization. The base call always runs, so the control's own handle
        ' and resources are freed in both cases.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub



End Class

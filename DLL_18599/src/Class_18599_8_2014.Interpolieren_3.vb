' Computes y at xValue by piecewise-linear interpolation through three points given in ascending x
' order, extending the first or last segment linearly beyond the range and returning 0 for
' non-positive xValue. Values are copied into 1-based arrays with index 0 unused.
Partial Public Class Class_18599_8_2014
#Region "Interpolation"
    Public Function Function_Interpolieren_3(ByVal x1 As Single, _
                                           ByVal x2 As Single, _
                                           ByVal x3 As Single, _
                                           ByVal y1 As Single, _
                                           ByVal y2 As Single, _
                                           ByVal y3 As Single, _
                                           ByVal xValue As Single) As Single

        Try

            Dim x(3) As Single
            Dim y(3) As Single

            x(1) = x1 : x(2) = x2 : x(3) = x3
            y(1) = y1 : y(2) = y2 : y(3) = y3
            Dim n As Integer = 3

            ' Zero or negative xValue skips interpolation entirely.
            If xValue > 0 Then
                ' Points exactly at x1 or x3 also land here, but the end-segment line still yields
                ' y1 or y3. Example: points (2,20),(4,40), xValue=5 give a=10, b=0, result 50.
                If xValue <= x(1) Or xValue >= x(n) Then 'Extrapolation
                    Dim a, b As Single
                    If xValue <= x(1) Then
                        a = (y(2) - y(1)) / (x(2) - x(1))
                        b = y(2) - a * x(2)
                    Else
                        a = (y(n) - y(n - 1)) / (x(n) - x(n - 1))
                        b = y(n) - a * x(n)
                    End If
                    Function_Interpolieren_3 = a * xValue + b
                Else
                    Dim i As Integer
                    ' Stops at the first x(i) not below xValue, selecting segment x(i-1)..x(i).
                    For i = 2 To n
                        If xValue <= x(i) Then Exit For
                    Next i
                    ' Example: x=1,2,4, y=10,20,40, xValue=3 gives i=3, so 20+(1/2)*20=30.
                    Function_Interpolieren_3 = y(i - 1) + ((xValue - x(i - 1)) / (x(i) - x(i - 1))) * (y(i) - y(i - 1))
                End If
            Else
                Function_Interpolieren_3 = 0.0
            End If

        Catch ex As Exception

            ' After the message box the function returns its default 0.
            MsgBox(ex.Message.ToString & " / " & ex.StackTrace.ToString & " / " & ex.InnerException.ToString & " / " & ex.Source.ToString)

        End Try

    End Function

#End Region
End Class

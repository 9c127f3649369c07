' The program runs each DIN 4701-10 step with Berechnung() and no system number. Its screens,
' print-outs and the hot-water demand it sets up all use system 0 (Ergebnisse Q_H(0), Q_W(0),
' Q_V(0)), so these run the step for system 0.

Partial Public Class Class_4701_Heizung
    Public Sub Berechnung()
        Berechnung(0)
    End Sub
End Class

Partial Public Class Class_4701_Warmwasser
    Public Sub Berechnung()
        Berechnung(0, 0)
    End Sub
End Class

Partial Public Class Class_4701_Lueftung
    Public Sub Berechnung()
        Berechnung(0)
    End Sub
End Class

Partial Public Class Class_4701_Klima
    Public Sub Berechnung()
        Berechnung(0)
    End Sub
End Class

' Table A of DIN V 18599-3 (monthly specific heating, steam and cooling values and their slopes
' per unit number) is not among the files: the lookup returns the all-zero row that Tabelle_B
' gives for a number it does not list, so the air handling results stay zero until the table
' is filled in.

Partial Public Class Class_18599_3_2014
    Function Tabelle_A(ByVal Nummer As Single) As VarTabelle_A_Teil3
        Return New VarTabelle_A_Teil3
    End Function
End Class

Partial Public Class Class_18599_3_2018
    Function Tabelle_A(ByVal Nummer As Single) As VarTabelle_A_Teil3
        Return New VarTabelle_A_Teil3
    End Function
End Class

Partial Public Class Class_18599_3_2025
    Function Tabelle_A(ByVal Nummer As Single) As VarTabelle_A_Teil3
        Return New VarTabelle_A_Teil3
    End Function
End Class

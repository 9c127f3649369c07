Partial Class Form_Allgemeines_Projektbeschreibung
    Inherits System.Windows.Forms.Form

End Class

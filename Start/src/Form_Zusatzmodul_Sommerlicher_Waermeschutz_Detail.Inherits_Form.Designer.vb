Partial Class Form_Zusatzmodul_Sommerlicher_Waermeschutz_Detail
    Inherits System.Windows.Forms.Form

End Class

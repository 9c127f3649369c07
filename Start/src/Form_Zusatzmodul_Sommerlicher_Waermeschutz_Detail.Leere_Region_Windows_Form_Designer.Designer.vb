Partial Class Form_Zusatzmodul_Sommerlicher_Waermeschutz_Detail
    Inherits System.Windows.Forms.Form

#Region " Vom Windows Form Designer generierter Code "

#End Region

End Class

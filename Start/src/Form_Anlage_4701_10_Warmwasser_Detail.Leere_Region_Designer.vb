Imports Structures.Bestandsanlage
Imports DLL.Enumerations
Imports NachweisFormBuilding
Imports EnumHelp
Partial Public Class Form_Anlage_4701_10_Warmwasser_Detail
    Inherits System.Windows.Forms.Form

#Region "Designer"
#End Region

End Class

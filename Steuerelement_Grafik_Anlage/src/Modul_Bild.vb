Friend Module Modul_Bild

    ''' <summary>Saves an image through a file stream, as GDI+ file saves bypass the path mapping under Mono.</summary>
    Friend Sub Bild_speichern(ByVal Bild As Image, ByVal Datei As String, ByVal Format As Imaging.ImageFormat)
        Using Strom As New IO.FileStream(Datei, IO.FileMode.Create)
            Bild.Save(Strom, Format)
        End Using
    End Sub

End Module

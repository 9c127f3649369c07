Friend Module Modul_Bild

    ''' <summary>Reads an image through the file system, as GDI+ file loads bypass the path mapping under Mono.</summary>
    Friend Function Bild_laden(ByVal Datei As String) As Image
        Return Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Datei)))
    End Function

    ''' <summary>Saves an image through a file stream, as GDI+ file saves bypass the path mapping under Mono.</summary>
    Friend Sub Bild_speichern(ByVal Bild As Image, ByVal Datei As String, ByVal Format As Imaging.ImageFormat)
        Using Strom As New IO.FileStream(Datei, IO.FileMode.Create)
            Bild.Save(Strom, Format)
        End Using
    End Sub

End Module

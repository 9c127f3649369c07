' Shows and edits an image that is kept as a string in the shared VB_Bilddatei value: on load the
' string is decoded into the picture box, and choosing a file encodes the loaded image back into
' that string.
Imports Infragistics.Win.Misc
Imports System.IO.Ports
Imports Microsoft.Win32
Imports DLL_Lock
Imports System.Security.Cryptography
Public Class Form_Bild_als_XML_speichern

    Private Sub Form_Bild_als_XML_speichern_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = VB_Bilddatei
        ' An empty string means no image is stored, so decoding is skipped and the picture box
        ' stays blank.
        If TextBox1.Text <> "" Then
            Dim neue_Klasse As New Class_Lock
            PictureBox1.Image = neue_Klasse.ImageFromString(TextBox1.Text)
        End If
    End Sub

    Private Sub Button_Laden_Click(sender As System.Object, e As System.EventArgs) Handles Button_Laden.Click
        Dim Dateidialog As New OpenFileDialog()
        With Dateidialog
            .ShowDialog()
            If .FileName <> "" Then
                PictureBox1.Image = Bild_laden(Dateidialog.FileName)
                Dim neue_Klasse As New Class_Lock
                TextBox1.Text = neue_Klasse.StringFromImage(PictureBox1.Image)
                VB_Bilddatei = TextBox1.Text
            End If
        End With
    End Sub

End Class

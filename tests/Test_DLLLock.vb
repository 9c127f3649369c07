Imports DLL_Lock

Public Class Test_DLLLock

    ' The program's licence check in its order: blue dongle, matrix dongle, licence file. This
    ' machine has no dongle library and the file cannot be verified, so every step refuses and the
    ' program runs as its demo version; Restlaufzeit stays within the trial progress bar's range.
    <Fact>
    Public Sub Lizenzpruefung_ohne_Dongle_und_Schluessel_ergibt_Demoversion()
        Dim Datei As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(Datei, "GEG-PRO-14;143;Benutzer;Lizenz")
        Try
            Dim Lock As New Class_Lock
            Assert.False(Lock.Pruefen_Hardlock_Blau(143))
            Assert.False(Lock.Pruefen_Hardlock_Matrix(143))
            Assert.False(Lock.Pruefen_Lizenz_Datei("GEG-PRO-14", Datei, 20, 143))
            Assert.InRange(Lock.Restlaufzeit, 0, 20)
        Finally
            IO.File.Delete(Datei)
        End Try
    End Sub

End Class

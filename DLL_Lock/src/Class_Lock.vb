''' <summary>
''' Licence check used by the program's Registrierung_Pruefen: the blue dongle through the enkysl
''' library (SLApi/SLApiHelper), the matrix dongle, and the licence file. The dongles are devices:
''' where their driver library is missing (DllNotFoundException), no dongle is found. The licence
''' file is a stand-in check: its signature needs the maker's key, which the project does not
''' hold, so every licence file is refused and the program runs as its demo version.
''' Restlaufzeit counts days; 10000 or more means unlimited.
''' </summary>
Public Class Class_Lock
    Public Restlaufzeit As Integer
    Public Lizenznummer As String = ""
    Public Benutzername As String = ""

    ''' <summary>
    ''' Opens the first end-user key and queries the licence numbered like the program.
    ''' </summary>
    Public Function Pruefen_Hardlock_Blau(ByVal Programmnummer As Integer) As Boolean
        Dim Handle As UInt32
        Try
            If SLApiHelper.AnzahlDongle() < 1 Then Return False
            If SLApiHelper.OpenDongle(SLApi.DONGLE_TYPE_USER, Handle) = False Then Return False
            Try
                Dim Lizenz As SLApi.SL_LICENSE
                If SLApi.SLQueryLicense(Handle, Programmnummer, Lizenz) <> SLApi.SL_SUCCESS Then Return False
                If (Lizenz.Flag And SLApi.SL_LIC_FLAG_ACTIVE) = 0 Then Return False
                Restlaufzeit = 10000
                If (Lizenz.Flag And SLApi.SL_LIC_FLAG_EXP_DATE) <> 0 Then
                    With Lizenz.expiredDate
                        Restlaufzeit = DateDiff(DateInterval.Day, Today, New Date(.syear, .smonth, .sday))
                    End With
                    If Restlaufzeit < 0 Then Return False
                End If
                Dim Info As SLApi.SLDeviceInfo
                If SLApi.SLGetDeviceInfo(Handle, Info) = SLApi.SL_SUCCESS Then
                    Lizenznummer = Hex(Info.serialHi).PadLeft(8, "0"c) & "-" & Hex(Info.serialLo).PadLeft(8, "0"c)
                End If
                Dim Daten(SLApi.DEMO_RODATA_LEN - 1) As Byte
                If SLApi.SLReadMemory(Handle, 0, Daten(0), SLApi.DEMO_RODATA_LEN) = SLApi.SL_SUCCESS Then
                    Benutzername = SLApiCommon.GetStringOfBytes(Daten, SLApi.DEMO_RODATA_LEN).TrimEnd(Chr(0), " "c)
                End If
                Return True
            Finally
                SLApi.SLClose(Handle)
            End Try
        Catch ex As DllNotFoundException
            Return False
        Catch ex As EntryPointNotFoundException
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The matrix dongle's driver is not part of the project: no matrix dongle is ever found.
    ''' </summary>
    Public Function Pruefen_Hardlock_Matrix(ByVal Programmnummer As Integer) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Lizenznummer becomes this machine's hardware ID. A licence file cannot be verified without
    ''' the maker's key, so it is refused; no trial days are granted (Restlaufzeit 0).
    ''' </summary>
    Public Function Pruefen_Lizenz_Datei(ByVal Hersteller As String, ByVal Pfad As String, ByVal Laufzeit As Integer, ByVal Programmnummer As Integer) As Boolean
        Using Md5 As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()
            Dim Hash() As Byte = Md5.ComputeHash(System.Text.Encoding.UTF8.GetBytes(Environment.MachineName & "|" & Hersteller))
            Lizenznummer = BitConverter.ToString(Hash, 0, 4).Replace("-", "") & "-" & BitConverter.ToString(Hash, 4, 4).Replace("-", "")
        End Using
        Restlaufzeit = 0
        Benutzername = ""
        Return False
    End Function

    ''' <summary>
    ''' Image as Base64 PNG text, so that it can be kept in the project's XML file.
    ''' </summary>
    Public Function StringFromImage(ByVal Bild As Image) As String
        Using Speicher As New IO.MemoryStream
            Bild.Save(Speicher, Imaging.ImageFormat.Png)
            Return Convert.ToBase64String(Speicher.ToArray())
        End Using
    End Function

    Public Function ImageFromString(ByVal Text As String) As Image
        Return Image.FromStream(New IO.MemoryStream(Convert.FromBase64String(Text)))
    End Function
End Class

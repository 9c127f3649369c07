''' <summary>
''' Converts between dongle values and text: a serial string becomes two 32-bit halves, and byte
''' buffers become characters or hex literals. A per-character check screens numeric input. All
''' members are shared and keep no state.
''' </summary>
Public Class SLApiCommon

    Public Shared Function GetSerialFromString(ByVal strSerial As String, _
                              ByRef ulSnHi As UInt32, ByRef ulSnLo As UInt32) As Boolean
        Dim strArray As String()
        strArray = Split(strSerial, "-")
        GetSerialFromString = False
        ' Only two dash-separated parts of eight characters each are accepted, each read as hex
        ' through Val. For example, "0000ABCD-00000012" gives ulSnHi &HABCD and ulSnLo &H12. Any
        ' other shape leaves the outputs untouched and returns False.
        If (UBound(strArray) <> 1) Then Exit Function
        If (Len(strArray(0)) = 8) And (Len(strArray(1)) = 8) Then
            ulSnHi = Val("&H" + strArray(0))
            ulSnLo = Val("&H" + strArray(1))
        Else
            Exit Function
        End If
        GetSerialFromString = True
    End Function
    Public Shared Function GetStringOfBytes(ByVal byteArrary As Byte(), ByVal Length As UInt32) As String
        Dim idx As UInt32
        Dim strTemplate As String = ""
        Dim bValue As Byte
        For idx = 0 To Length - 1
            bValue = byteArrary(idx)
            ' Each byte becomes one character through Chr, so the first Length bytes map
            ' one-to-one onto the string.
            strTemplate = strTemplate + Chr(bValue)
        Next
        GetStringOfBytes = strTemplate
    End Function
    Public Shared Function GetHexStringOfBytes(ByVal byteArrary As Byte(), ByVal Length As UInt32) As String
        Dim idx As UInt32
        Dim strTemplate As String = ""
        Dim bValue As Byte

        For idx = 0 To Length - 1
            bValue = byteArrary(idx)
            If idx = Length - 1 Then
                ' Hex adds no leading zero, and only the last item lacks a comma: bytes 31 and 10
                ' give "&H1F,&HA".
                strTemplate = strTemplate + "&H" + Hex(bValue)
            Else
                strTemplate = strTemplate + "&H" + Hex(bValue) + ","
            End If
        Next
        GetHexStringOfBytes = strTemplate
    End Function
    Public Shared Function CheckDecimalNumberFormat(ByVal Number As String) As Boolean
        Dim idx As Short
        Dim bytes() As Byte
        Dim ansi As System.Text.Encoding
        ansi = System.Text.Encoding.ASCII
        bytes = ansi.GetBytes(Number)
        ' Each character's ASCII code is compared with 47 and 58, and the first one outside
        ' returns False. An empty string returns True.
        For idx = 0 To Len(Number) - 1
            If bytes(idx) < 47 Xor bytes(idx) > 58 Then
                Return False
            End If
        Next
        Return True
    End Function

End Class

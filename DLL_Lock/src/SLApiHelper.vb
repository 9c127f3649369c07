''' <summary>
''' Wraps the native dongle calls for a user interface. It enumerates attached keys, opens one by
''' position, by type or by ids, and generates activation, time-sync and signature strings. A
''' failing library status is turned into text by GetApiErrorMsg and shown in a message box, and the
''' helper then returns False. The position- and type-based open helpers enumerate first through
''' GetSLDeviceList. The generate helpers take a handle that the caller got from an open helper.
''' </summary>
Public Class SLApiHelper
    ''' <summary>
    ''' Codes not listed fall through and return an empty string. Only SL_UNKNOWN_ERROR includes the
    ''' number, which "X" formats as 800000FF.
    ''' </summary>
    Public Shared Function GetApiErrorMsg(ByVal ulError As Integer) As String
        Dim strMsg As String = ""

        Select Case (ulError)
            Case (SLApi.SL_SUCCESS)
                strMsg = ("Succeed.")
            Case (SLApi.SL_INVALID_PARAMETER)
                strMsg = ("Invalid parameter.")
            Case (SLApi.SL_NO_KEY)
                strMsg = ("Kein Hardlock gefunden.")
            Case (SLApi.SL_OPEN_FAILED)
                strMsg = ("Failed to open the key.")
            Case (SLApi.SL_KEY_BUSY)
                strMsg = ("The key has been open in exclusive mode.")
            Case (SLApi.SL_INVALID_HANDLE)
                strMsg = ("Invalid Handle.")
            Case (SLApi.SL_INSUFFICIENT_BUFFER)
                strMsg = ("Insufficient buffer.")
            Case (SLApi.SL_ACCESS_DENIED)
                strMsg = ("Access denied.")
            Case (SLApi.SL_OUT_OF_RANGE)
                strMsg = ("Data address exceeds boundary.")
            Case (SLApi.SL_WRONG_PWD)
                strMsg = ("Incorrect password.")
            Case (SLApi.SL_INVALID_LICENSE)
                strMsg = ("License module is invalid.")
            Case (SLApi.SL_LICENSE_NOT_ACTIVE)
                strMsg = ("License is not activated.")
            Case (SLApi.SL_BAD_UPDATE_PKG)
                strMsg = ("Invalid package/code data. May be expired or in wrong format.")
            Case (SLApi.SL_COMM_ERROR)
                strMsg = ("Failed to communicate with the key.")
            Case (SLApi.SL_EEPROM_ERROR)
                strMsg = ("EEPROM error.")
            Case (SLApi.SL_LICENSE_EXPIRED)
                strMsg = ("License expired.")
            Case (SLApi.SL_TIME_ERROR)
                strMsg = ("Time mismatch error.")
            Case (SLApi.SL_NOT_SET_PID)
                strMsg = ("Product ID hasn't been customized.")
            Case (SLApi.SL_EXCHAGE_KEY_FAILED)
                strMsg = ("Failed to exchange communication key.")
            Case (SLApi.SL_PWD_LOCKED)
                strMsg = ("Password has been locked.")
            Case (SLApi.SL_PID_SET_COUNT_OVERFLOW)
                strMsg = ("Product ID has been locked.")
            Case (SLApi.SL_CLK_NOT_SUPPORT)
                strMsg = ("Internal clock is unsupported.")
            Case (SLApi.SL_MEMORY_ERROR)
                strMsg = ("SLAPI allocating memory failed.")
            Case (SLApi.SL_SYNC_ERROR)
                strMsg = ("Synchronization error.")
            Case (SLApi.SL_VERIFY_DEVICE_FAILED)
                strMsg = ("Verification error when opening device.")
            Case (SLApi.SL_ALG_NOT_SUPPORTED)
                strMsg = ("Unsupported algorithm.")
            Case (SLApi.SL_INVALID_SEED_SIZE)
                strMsg = ("Seed size is out of range.")
            Case (SLApi.SL_NOT_OPENED)
                strMsg = ("Device is not opened or has been reset.")
            Case (SLApi.SL_DATA_INVALID)
                strMsg = ("Inner data has wrong format or value.")
            Case (SLApi.SL_UNKNOWN_ERROR)
                strMsg = "SLAPI unknown error. Error Code = " + Format(ulError, "X")
        End Select
        Return strMsg

    End Function
    ''' <summary>
    ''' Returns the number of enumerated keys, or 0 when enumeration fails or finds none; any
    ''' library error has already been shown by GetSLDeviceList.
    ''' </summary>
    Public Shared Function AnzahlDongle() As Integer
        Dim DeviceList(SLApi.MAX_DEVICE_NUMBER) As SLApi.SLDevice
        Dim DeviceNum As UInt32
        If (GetSLDeviceList(DeviceList(0), DeviceNum) = False) Then Return 0
        If DeviceNum < 1 Then Return 0
        Return DeviceNum
    End Function
    ''' <summary>
    ''' DongleNummer is 1-based, so 2 opens DeviceList(1). The key is opened with that entry's
    ''' developer id, product id and serial halves.
    ''' </summary>
    Public Shared Function OpenDongle(ByVal nType As Short, ByRef refHandle As UInt32, ByRef DongleNummer As Integer) As Boolean
        Dim DeviceList(SLApi.MAX_DEVICE_NUMBER) As SLApi.SLDevice
        Dim DeviceNum As UInt32
        Dim nIndex As Short

        If (GetSLDeviceList(DeviceList(0), DeviceNum) = False) Then Return False
        Dim MsgResult As MsgBoxResult
        Dim strTemplate As String
        If DeviceNum < 1 Then
            MsgResult = MsgBox("No Key is found.", MsgBoxStyle.Exclamation)
            Return False
        End If
        nIndex = DongleNummer - 1
        If nType = (DeviceList(nIndex).devicetype And 1) Then
            GoTo OpenIt
        End If

OpenIt:
        Dim ulCode As Integer
        Dim ulDeviceHandle As UInt32 = 0
        ulCode = SLApi.SLOpen(ulDeviceHandle, DeviceList(nIndex).developerId, DeviceList(nIndex).productId, DeviceList(nIndex).serialHi, DeviceList(nIndex).serialLo, SLApi.FLAG_OPEN_SHARE, SLApi.FLAG_OPEN_EXCLUSIVE)
        If (ulCode <> SLApi.SL_SUCCESS) Then
            strTemplate = SLApiHelper.GetApiErrorMsg(ulCode)
            MsgResult = MsgBox(strTemplate, MsgBoxStyle.Exclamation)
            Return False
        End If
        ' refHandle is written only on success. The caller owns the handle, and SLApi.SLClose is
        ' the declared call that releases it.
        refHandle = ulDeviceHandle
        Return True

    End Function
    ''' <summary>
    ''' Opens the first enumerated key whose devicetype bit 0 equals nType, so 1 selects a master
    ''' type and 0 selects any type with bit 0 clear. With types {2, 1} and nType 1, index 0 gives 0
    ''' and index 1 gives 1, so index 1 is opened.
    ''' </summary>
    Public Shared Function OpenDongle(ByVal nType As Short, ByRef refHandle As UInt32) As Boolean
        Dim DeviceList(SLApi.MAX_DEVICE_NUMBER) As SLApi.SLDevice
        Dim DeviceNum As UInt32
        Dim nIndex As Short

        If (GetSLDeviceList(DeviceList(0), DeviceNum) = False) Then Return False
        Dim MsgResult As MsgBoxResult
        Dim strTemplate As String
        If DeviceNum < 1 Then
            MsgResult = MsgBox("No Key is found.", MsgBoxStyle.Exclamation)
            Return False
        End If
        For nIndex = 0 To DeviceNum - 1
            If nType = (DeviceList(nIndex).devicetype And 1) Then
                GoTo OpenIt
            End If
        Next
        ' Leaving the loop without the GoTo leaves nIndex equal to DeviceNum, which marks the
        ' no-match case. The message then names the wanted key type.
        If nIndex >= DeviceNum Then
            If nType = 0 Then
                MsgResult = MsgBox("No valid Enduser Key is found.", MsgBoxStyle.Exclamation)
            Else
                MsgResult = MsgBox("No valid Master Key is found.", MsgBoxStyle.Exclamation)
            End If
            Return False
        End If
OpenIt:
        Dim ulCode As Integer
        Dim ulDeviceHandle As UInt32 = 0
        ulCode = SLApi.SLOpen(ulDeviceHandle, DeviceList(nIndex).developerId, DeviceList(nIndex).productId, DeviceList(nIndex).serialHi, DeviceList(nIndex).serialLo, SLApi.FLAG_OPEN_SHARE, SLApi.FLAG_OPEN_EXCLUSIVE)
        If (ulCode <> SLApi.SL_SUCCESS) Then
            strTemplate = SLApiHelper.GetApiErrorMsg(ulCode)
            MsgResult = MsgBox(strTemplate, MsgBoxStyle.Exclamation)
            Return False
        End If
        refHandle = ulDeviceHandle
        Return True

    End Function

    ''' <summary>
    ''' DeviceList must be the first element of an array large enough for every entry SLEnum writes;
    ''' the helpers here pass a 17-entry array.
    ''' </summary>
    Public Shared Function GetSLDeviceList(ByRef DeviceList As SLApi.SLDevice, ByRef DeviceNum As UInt32) As Boolean
        DeviceNum = 1
        Dim ulRetSize As UInt32 = 0
        Dim ulCode As Integer
        Dim strTemplate As String
        Dim Result As MsgBoxResult
        ' ulRetSize starts at 0. When the library answers SL_INSUFFICIENT_BUFFER, the second call
        ' reuses the size it wrote back.
        ulCode = SLApi.SLEnum(0, 0, DeviceList, ulRetSize, 0)
        If (ulCode = SLApi.SL_INSUFFICIENT_BUFFER) Then
            ' buffer is insufficient
            ulCode = SLApi.SLEnum(0, 0, DeviceList, ulRetSize, 0)
        End If
        If (ulCode <> SLApi.SL_SUCCESS) Then
            strTemplate = SLApiHelper.GetApiErrorMsg(ulCode)
            Result = (MsgBox(strTemplate, MsgBoxStyle.Exclamation))
            Return False
        End If

        ' response with number of device data devices
        DeviceNum = ulRetSize / Len(DeviceList)
        If (DeviceNum = 0) Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Both serial halves are zero, so only the developer and product ids go to SLOpen, which
    ''' writes the handle straight into refHandle.
    ''' </summary>
    Public Shared Function OpenSpecifiedDongle(ByVal ulDeveloperID As UInt32, ByVal ulProductID As UInt32, _
                                               ByRef refHandle As UInt32) As Boolean

        Dim ulCode As Integer
        Dim strTemplate As String
        ulCode = SLApi.SLOpen(refHandle, ulDeveloperID, ulProductID, 0, 0, SLApi.FLAG_OPEN_SHARE, SLApi.FLAG_OPEN_EXCLUSIVE)
        If (ulCode <> SLApi.SL_SUCCESS) Then
            strTemplate = SLApiHelper.GetApiErrorMsg(ulCode)
            Dim Result As MsgBoxResult = (MsgBox(strTemplate, MsgBoxStyle.Exclamation))
            Return False
        End If

        Return True

    End Function
    Public Shared Function GenActCodeString(ByVal ulHandle As UInt32, ByVal ulSN1 As UInt32, ByVal ulSN2 As UInt32, ByVal ulCount As UInt32, ByVal ulTrialDays As UInt32, ByRef strActCode As String) As Boolean
        Dim License As SLApi.SL_LICENSE
        Dim License_id As UInt32
        Dim act_buff_len As UInt32
        Dim act_buff(38) As Byte
        Dim ulCode As Integer

        ' Flag starts as &HA000, active plus trial-day. A count up to 65535 fits the UInt16 field,
        ' so Xor sets the still-clear exec-count bit. ulCount 50 gives Flag &HE000 and count 50,
        ' while 70000 leaves &HA000 and count 0.
        License.Flag = &HA000
        License.trialDay = ulTrialDays
        If (ulCount <= &HFFFF) Then
            License.Flag = &H4000 Xor License.Flag
            License.count = ulCount

        Else
            License.count = 0
        End If

        act_buff_len = 0
        ' License id 1 is fixed, and act_buff holds 39 bytes, 0 to 38. act_buff_len starts at 0 so
        ' the library can report the size it needs before the retry.
        License_id = 1
        ulCode = SLApi.SLGenActivationCode(ulHandle, ulSN1, ulSN2, License_id, License, act_buff(0), act_buff_len)
        If (ulCode = SLApi.SL_INSUFFICIENT_BUFFER) Then
            ulCode = SLApi.SLGenActivationCode(ulHandle, ulSN1, ulSN2, License_id, License, act_buff(0), act_buff_len)
        End If
        If (ulCode <> SLApi.SL_SUCCESS) Then
            Dim strError As String = SLApiHelper.GetApiErrorMsg(ulCode)
            Dim Result As MsgBoxResult = MsgBox(strError, MsgBoxStyle.Exclamation)
            Return False
        End If
        ' Only the act_buff_len bytes the library reported are turned into characters.
        strActCode = SLApiCommon.GetStringOfBytes(act_buff, act_buff_len)
        Return True
    End Function
    Public Shared Function GenSyncCodeString(ByVal ulHandle As UInt32, ByVal ulSnHi As UInt32, ByVal ulSnLo As UInt32, ByRef strSyncCode As String) As Boolean
        Dim ulCode As Integer
        Dim sync_code_len As UInt32
        Dim sync_code(38) As Byte

        sync_code_len = 0
        ' Same size negotiation as GenActCodeString, into a 39-byte buffer, and the reported
        ' length bounds the string.
        ulCode = SLApi.SLGenTimeSyncCode(ulHandle, ulSnHi, ulSnLo, sync_code(0), sync_code_len)
        If (ulCode = SLApi.SL_INSUFFICIENT_BUFFER) Then
            ulCode = SLApi.SLGenTimeSyncCode(ulHandle, ulSnHi, ulSnLo, sync_code(0), sync_code_len)
        End If
        If (ulCode <> SLApi.SL_SUCCESS) Then
            Dim strError As String = SLApiHelper.GetApiErrorMsg(ulCode)
            Dim Result As MsgBoxResult = MsgBox(strError, MsgBoxStyle.Exclamation)

            Return False
        End If
        strSyncCode = SLApiCommon.GetStringOfBytes(sync_code, sync_code_len)
        Return True

    End Function
    Public Shared Function GenerateSignature(ByVal ulHandle As UInt32, ByRef strSignature As String) As Boolean

        Dim input() As Byte
        Dim output(16) As Byte

        Dim ulCode As Integer

        'input key to be used is "demotooldemotool"
        Dim ansi As System.Text.Encoding
        ansi = System.Text.Encoding.ASCII
        input = ansi.GetBytes("demotooldemotool")

        ' Encrypts the 16 ASCII bytes of the fixed text with license 0 and SL_AES_128. output has
        ' 17 slots, but only the first 16 go into the string, as comma-separated &H literals.
        ulCode = SLApi.SLEncrypt(ulHandle, 0, input(0), output(0), SLApi.SL_AES_128)
        If (ulCode <> SLApi.SL_SUCCESS) Then
            Dim strError As String = SLApiHelper.GetApiErrorMsg(ulCode)
            Dim Result As MsgBoxResult = MsgBox(strError, MsgBoxStyle.Exclamation)
            Return False
        End If
        strSignature = SLApiCommon.GetHexStringOfBytes(output, 16)
        Return True
    End Function


End Class

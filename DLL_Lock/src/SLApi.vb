' Declares the managed side of the native dongle library: status codes, function imports, the
' structures those imports fill, and bit-flag constants. Each import returns an Integer status
' that callers compare with SL_SUCCESS. A handle obtained from SLOpen is passed to the later calls
' until SLClose releases it. Buffers are declared ByRef As Byte, so a caller passes the first
' element of an array and the native side reads or writes the bytes that follow it. Size
' parameters passed ByRef are in-out, which lets SLApiHelper repeat a call when it reports
' SL_INSUFFICIENT_BUFFER.
Option Explicit On
Imports System.Runtime.InteropServices
Imports System.Runtime.CompilerServices
Public Class SLApi
    ''' <summary>
    ''' Every status has its high bit set, so as an Integer each one is negative and success is
    ''' &amp;H80000000 rather than zero. Results must be tested with = SL_SUCCESS, not against zero
    ''' or by sign. Error codes then run consecutively from &amp;H80000001 to &amp;H8000001C.
    ''' </summary>
    Public Const SL_SUCCESS As Integer = &H80000000
    Public Const SL_INVALID_PARAMETER As Integer = &H80000001
    Public Const SL_NO_KEY As Integer = &H80000002
    Public Const SL_OPEN_FAILED As Integer = &H80000003
    Public Const SL_KEY_BUSY As Integer = &H80000004
    Public Const SL_INVALID_HANDLE As Integer = &H80000005
    Public Const SL_INSUFFICIENT_BUFFER As Integer = &H80000006
    Public Const SL_ACCESS_DENIED As Integer = &H80000007
    Public Const SL_OUT_OF_RANGE As Integer = &H80000008
    Public Const SL_WRONG_PWD As Integer = &H80000009
    Public Const SL_INVALID_LICENSE As Integer = &H8000000A
    Public Const SL_LICENSE_NOT_ACTIVE As Integer = &H8000000B
    Public Const SL_BAD_UPDATE_PKG As Integer = &H8000000C
    Public Const SL_COMM_ERROR As Integer = &H8000000D
    Public Const SL_EEPROM_ERROR As Integer = &H8000000E
    Public Const SL_LICENSE_EXPIRED As Integer = &H8000000F
    Public Const SL_TIME_ERROR As Integer = &H80000010
    Public Const SL_NOT_SET_PID As Integer = &H80000011
    Public Const SL_EXCHAGE_KEY_FAILED As Integer = &H80000012
    Public Const SL_PWD_LOCKED As Integer = &H80000013
    Public Const SL_PID_SET_COUNT_OVERFLOW As Integer = &H80000014
    Public Const SL_CLK_NOT_SUPPORT As Integer = &H80000015
    Public Const SL_MEMORY_ERROR As Integer = &H80000016
    Public Const SL_SYNC_ERROR As Integer = &H80000017
    Public Const SL_VERIFY_DEVICE_FAILED As Integer = &H80000018
    Public Const SL_ALG_NOT_SUPPORTED As Integer = &H80000019
    Public Const SL_INVALID_SEED_SIZE As Integer = &H8000001A
    Public Const SL_NOT_OPENED As Integer = &H8000001B
    Public Const SL_DATA_INVALID As Integer = &H8000001C
    ''' <summary>
    ''' The unknown-error code sits outside the consecutive range above, and
    ''' SLApiHelper.GetApiErrorMsg is the one message that appends the hex value for it.
    ''' </summary>
    Public Const SL_UNKNOWN_ERROR As Integer = &H800000FF

    ''' <summary>
    ''' SLEnum receives the first element of a caller's SLDevice array and fills consecutive entries
    ''' from there. refulSize is a byte size in and out, which SLApiHelper.GetSLDeviceList divides
    ''' by the size of one SLDevice to get a device count. The helpers pass zero for both ids and
    ''' for the flag.
    ''' </summary>
    Public Declare Function SLEnum Lib "enkysl" (ByVal ulDeveloperID As UInt32, ByVal ulProductID As UInt32, _
                                                 ByRef refSLDevice As SLDevice, ByRef refulSize As UInt32, _
                                                 ByVal ucFlag As Byte) As Integer
    ''' <summary>
    ''' The new handle is written into pulSLHandle. Developer id, product id and the two serial
    ''' halves pick the device, as the helpers take them from one SLDevice entry.
    ''' </summary>
    Public Declare Function SLOpen Lib "enkysl" (ByRef pulSLHandle As UInt32, ByVal ulDeveloperID As UInt32, ByVal ulProductID As UInt32, ByVal ulSerialHi As UInt32, ByVal ulSerialLo As UInt32, ByVal ucMode As Byte, ByVal ucFlag As Byte) As Integer
    ''' <summary>
    ''' Ends use of a handle obtained from SLOpen.
    ''' </summary>
    Public Declare Function SLClose Lib "enkysl" (ByVal ulSLHandle As UInt32) As Integer
    Public Declare Function SLGetDeviceInfo Lib "enkysl" (ByVal SLHandle As UInt32, ByRef Deviceinfo As SLDeviceInfo) As Integer
    Public Declare Function SLReset Lib "enkysl" (ByVal Hanlde As UInt32) As Integer
    Public Declare Function SLLedCtrl Lib "enkysl" (ByVal ulHandle As UInt32, ByVal ulLEDStatus As UInt32, ByVal ulVal As UInt32) As Integer
    ''' <summary>
    ''' Passwd is the first byte of a password array, and ucPwdType takes SL_PWD_TYPE_DEV or
    ''' SL_PWD_TYPE_USER. RetryTimes is ByRef so the native side can write a count back.
    ''' </summary>
    Public Declare Function SLVerifyPwd Lib "enkysl" (ByVal SLHandle As UInt32, ByRef Passwd As Byte, _
                                                      ByVal ucPwdType As Byte, ByRef RetryTimes As UInt32) As Integer
    Public Declare Function SLChangePwd Lib "enkysl" (ByVal SLHanlde As UInt32, ByRef Passwd As Byte, _
                                                      ByVal PwdType As Byte) As Integer
    ''' <summary>
    ''' Write and query share the same SL_LICENSE layout; passing it ByRef lets SLQueryLicense fill
    ''' the caller's structure in place.
    ''' </summary>
    Public Declare Function SLWriteLicense Lib "enkysl" (ByVal SLHandle As UInt32, _
                                                         ByVal LicenseId As UInt32, _
                                                         ByRef License As SL_LICENSE) As Integer
    Public Declare Function SLQueryLicense Lib "enkysl" (ByVal SLHandle As UInt32, _
                                                         ByVal LicenseId As UInt32, _
                                                         ByRef License As SL_LICENSE) As Integer
    ''' <summary>
    ''' The value returned in LicSesData is what SLFreeLicense takes back, so the two calls pair up.
    ''' </summary>
    Public Declare Function SLGetLicense Lib "enkysl" (ByVal SLHandle As UInt32, _
                                                       ByVal LicenseId As UInt32, _
                                                       ByRef LicSesData As UInt32) As Integer
    Public Declare Function SLFreeLicense Lib "enkysl" (ByVal SLHanlde As UInt32, _
                                                        ByVal LicSesData As UInt32) As Integer
    ''' <summary>
    ''' The native side sees only a reference to the first byte, so the array behind it must hold at
    ''' least DadaLen bytes; SLReadMemory below follows the same rule with DataLen.
    ''' </summary>
    Public Declare Function SLWriteMemory Lib "enkysl" (ByVal SLHandle As UInt32, _
                                                        ByVal Address As UInt32, _
                                                        ByRef ReadOnlyData As Byte, _
                                                        ByVal DadaLen As UInt32) As Integer
    Public Declare Function SLReadMemory Lib "enkysl" (ByVal SLHandle As UInt32, _
                                                       ByVal Address As UInt32, _
                                                       ByRef ReadOnlyData As Byte, _
                                                       ByVal DataLen As UInt32) As Integer
    ''' <summary>
    ''' No length is passed for either buffer, so both arrays must hold at least one block of the
    ''' algorithm chosen by ucAlgoFlag. SLApiHelper.GenerateSignature uses 16-byte AES blocks with
    ''' SL_AES_128.
    ''' </summary>
    Public Declare Function SLEncrypt Lib "enkysl" (ByVal ulSLHandle As UInt32, _
                                                   ByVal ulLicenseId As UInt32, _
                                                   ByRef pucPlaintext As Byte, _
                                                   ByRef pucCiphertext As Byte, _
                                                   ByVal ucAlgoFlag As Byte) As Integer

    ''' <summary>
    ''' Mirror of SLEncrypt with the buffer roles swapped: ciphertext in, plaintext out.
    ''' </summary>
    Public Declare Function SLDecrypt Lib "enkysl" (ByVal ulSLHandle As UInt32, _
                                                    ByVal ulLicenseId As UInt32, _
                                                    ByRef pucCiphertext As Byte, _
                                                    ByRef pucPlaintext As Byte, _
                                                    ByVal ucAlgoFlag As Byte) As Integer
    ''' <summary>
    ''' Flag takes one of the SL_UPT_* values, and bufferLen gives the byte count behind
    ''' UpdateBuffer.
    ''' </summary>
    Public Declare Function SLUpdate Lib "enkysl" (ByVal SLHanlde As UInt32, _
                                                   ByRef UpdateBuffer As Byte, _
                                                   ByVal Flag As Byte, _
                                                   ByVal bufferLen As UInt32) As Integer
    Public Declare Function SLSetProductId Lib "enkysl" (ByVal ulSLHandle As UInt32, _
                                                         ByRef pucSeed As Byte, _
                                                         ByVal ulSeedLen As UInt32, _
                                                         ByRef refPid As UInt32) As Integer

    ''' <summary>
    ''' refSize is in-out. SLApiHelper.GenActCodeString starts it at zero and repeats the call when
    ''' SL_INSUFFICIENT_BUFFER comes back, using the size the first call wrote.
    ''' </summary>
    Public Declare Function SLGenActivationCode Lib "enkysl" (ByVal ulSLHandle As UInt32, _
                                                              ByVal ulSerialHi As UInt32, _
                                                              ByVal ulSerialLo As UInt32, _
                                                              ByVal ulLicenseId As UInt32, _
                                                              ByRef refLicense As SL_LICENSE, _
                                                              ByRef refActivationCode As Byte, _
                                                              ByRef refSize As UInt32) As Integer
    ''' <summary>
    ''' Same two-call size pattern as SLGenActivationCode, used by SLApiHelper.GenSyncCodeString.
    ''' </summary>
    Public Declare Function SLGenTimeSyncCode Lib "enkysl" (ByVal ulSLHandle As UInt32, _
                                                            ByVal ulSerialHi As UInt32, _
                                                            ByVal ulSerialLo As UInt32, _
                                                            ByRef refTimeSyncCode As Byte, _
                                                            ByRef refulSize As UInt32) As Integer
    ''' <summary>
    ''' ulDataSize is the input length, and pulSize is the in-out size of pucMemPkg.
    ''' </summary>
    Public Declare Function SLGenMemoryUptPkg Lib "enkysl" (ByVal ulSLHandle As UInt32, _
                                                            ByVal ulSerialHi As UInt32, _
                                                            ByVal ulSerialLo As UInt32, _
                                                            ByRef pucData As Byte, _
                                                            ByVal ulDataSize As UInt32, _
                                                            ByRef pucMemPkg As Byte, _
                                                            ByRef pulSize As UInt32) As Integer
    ''' <summary>
    ''' Binds Win32 PostMessage to its ANSI entry point; WM_CLOSE at the end of this class is the
    ''' message constant declared beside it.
    ''' </summary>
    Public Declare Function PostMessage Lib "user32" Alias "PostMessageA" (ByVal hwnd As UInt32, ByVal wMsg As UInt32, ByVal wParam As UInt32, ByVal lParam As UInt32) As Integer
    ' in C#, it's struct
    Public Structure SLDevice
        ''' <summary>
        ''' One enumeration entry: five UInt32 fields make 20 bytes, the size GetSLDeviceList
        ''' divides the returned byte count by. Field order must match what SLEnum writes.
        ''' </summary>
        Public devicetype As UInt32
        Public developerId As UInt32          '  Developer Id
        Public productId As UInt32          '  Product Id
        ''' <summary>
        ''' serialHi and serialLo are the two 32-bit halves that SLApiCommon.GetSerialFromString
        ''' parses from text shaped like XXXXXXXX-XXXXXXXX.
        ''' </summary>
        Public serialHi As UInt32          '  high 4 byte serial number
        Public serialLo As UInt32          '  low 4 byte number
    End Structure

    ''' <summary>
    ''' Filled by SLGetDeviceInfo through a ByRef reference, so field order and sizes must match the
    ''' native record.
    ''' </summary>
    Public Structure SLDeviceInfo
        Public version As UInt32
        ' Device type
        Public type As UInt32
        Public developerId As UInt32 ' developer id
        Public productId As UInt32 ' product id
        Public serialHi As UInt32 ' High 4 byte Serial
        Public serialLo As UInt32 ' Low 4 bytes Serial
        Public algs As UInt32 ' all algorithms supported
        Public maxLicenseNum As UInt32 'max number of licenses
        Public maxNetworkUserNum As UInt32 'max number of network users
        Public memBlockNum As UInt32 'number of memory blocks
        ''' <summary>
        ''' attrs is marshalled inline as a nested record, not as a pointer.
        ''' </summary>
        <MarshalAs(UnmanagedType.Struct)> _
          Public attrs As SLMemAttr
    End Structure

    ''' <summary>
    ''' With the default sequential layout, the Int16 size is followed by two padding bytes, so
    ''' attribute starts at offset 4 and the record takes 8 bytes.
    ''' </summary>
    Public Structure SLMemAttr
        Public size As Int16
        Public attribute As UInt32
    End Structure

    ''' <summary>
    ''' Six bytes, embedded as expiredDate in SL_LICENSE.
    ''' </summary>
    Public Structure SL_DATE
        Public syear As Short
        Public smonth As Short
        Public sday As Short
    End Structure

    ''' <summary>
    ''' Flag carries SL_LIC_FLAG_* bits that say which of count, trialDay and expiredDate apply, and
    ''' GenActCodeString fills it. Fields a caller leaves unset stay zero, as in any new structure.
    ''' </summary>
    Public Structure SL_LICENSE
        Public Flag As UInt16
        Public count As UInt16
        Public trialDay As UInt16
        Public expiredDate As SL_DATE
        Public maxNetworkUsage As UInt16
    End Structure

    ''' <summary>
    ''' Memory rights are single bits and combine with Or; for example, MEM_ADMIN_READ Or
    ''' MEM_USER_READ is &amp;HA000.
    ''' </summary>
    Public Const SL_MEM_BLOCK_NUM As Integer = &H2
    Public Const MEM_ADMIN_READ As Integer = &H8000
    Public Const MEM_ADMIN_WRITE As Integer = &H4000
    Public Const MEM_USER_READ As Integer = &H2000
    Public Const MEM_USER_WRITE As Integer = &H1000
    Public Const MEM_ANONYMOUS_READ As Integer = &H800
    Public Const MEM_ANYOYMOUS_WRITE As Integer = &H400

    ''' <summary>
    ''' SLApiHelper tests only bit 0 of devicetype, and among these values only MASTER has that bit
    ''' set.
    ''' </summary>
    Public Const SL_DEVICE_TYPE_NORMAL As Integer = 0
    Public Const SL_DEVICE_TYPE_MASTER As Integer = 1
    Public Const SL_DEVICE_TYPE_CLOCK As Integer = 2
    Public Const SL_DEVICE_TYPE_NETWORK As Integer = 4

    ''' <summary>
    ''' One bit per algorithm, so values can be combined with Or and tested with And.
    ''' </summary>
    Public Const SL_ALG_AES_128 As Integer = &H1
    Public Const SL_ALG_AES_256 As Integer = &H4
    Public Const SL_ALG_RSA_1024 As Integer = &H100
    Public Const SL_ALG_RSA_2048 As Integer = &H200
    Public Const SL_ALG_MD5 As Integer = &H10000
    Public Const SL_ALG_SHA1 As Integer = &H20000

    ''' <summary>
    ''' Each flag is a single high bit of the 16-bit Flag. The &amp;HA000 used by GenActCodeString
    ''' is ACTIVE plus TRIAL_DAY, and adding EXC_COUNT makes &amp;HE000.
    ''' </summary>
    Public Const SL_LIC_FLAG_ACTIVE As Integer = &H8000 ' License is activated
    Public Const SL_LIC_FLAG_EXC_COUNT As Integer = &H4000 ' License specifies the exec count
    Public Const SL_LIC_FLAG_TRIAL_DAY As Integer = &H2000 ' License specifies the trial day
    Public Const SL_LIC_FLAG_EXP_DATE As Integer = &H1000 ' License specifies the expied date
    Public Const SL_LIC_FLAG_USED As Integer = &H800 ' License is used

    ''' <summary>
    ''' Update kinds for SLUpdate's Flag, one bit each.
    ''' </summary>
    Public Const SL_UPT_ACTIVE_CODE As Integer = 1
    Public Const SL_UPT_TIME As Integer = 2
    Public Const SL_UPT_MEMORY As Integer = 4

    Public Const SL_MAX_SEED_LEN As Integer = 30
    Public Const SL_MIN_SEED_LEN As Integer = 16

    Public Const SL_LED_ON = &H0
    Public Const SL_LED_OFF = &H1
    Public Const SL_LED_FLASH = &H2

    Public Const SL_PWD_TYPE_DEV = &H0
    Public Const SL_PWD_TYPE_USER = &H1

    Public Const SL_PWD_SIZE As Integer = 16
    ''' <summary>
    ''' Exclusive is zero, so it means that the share and force bits are both clear.
    ''' </summary>
    Public Const FLAG_OPEN_SHARE As Integer = &H40
    Public Const FLAG_OPEN_EXCLUSIVE As Integer = &H0
    Public Const FLAG_OPEN_FORCE As Integer = &H80 ' COMMON_FLAG_OPEN_FORCE

    Public Const SL_AES_128 As Integer = &H1
    ''' <summary>
    ''' The helpers declare DeviceList(MAX_DEVICE_NUMBER), and VB array bounds are inclusive, so
    ''' that array has 17 SLDevice entries, 0 to 16.
    ''' </summary>
    Public Const MAX_DEVICE_NUMBER As Integer = 16
    Public Const CONTEXT_SIZE As Integer = 20
    Public Const DONGLE_TYPE_USER As Integer = 0
    Public Const DONGLE_TYPE_MASTER As Integer = 1
    Public Const DEMO_RODATA_LEN As Integer = 100
    ''' <summary>
    ''' Win32 close-window message, for use with PostMessage.
    ''' </summary>
    Public Const WM_CLOSE As Integer = &H10

End Class

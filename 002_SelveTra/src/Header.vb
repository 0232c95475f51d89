' Shared serial-communication definitions: a protocol selector, structures for port settings and
' for one message's fields and buffers, the global STD that bundles both, control-byte constants
' and bit masks. The functions compute frame check values: additive and XOR checksums over
' characters, an additive checksum over hex-digit pairs, and a CRC-16 over hex-digit pairs or over
' raw characters. The functions share no state and depend only on their argument.
Imports System.IO.Ports
Imports System.Text
Public Module Header
    ''' <summary>
    ''' Windows multimedia timer that gives milliseconds since the system started, as an unsigned
    ''' 32-bit value that wraps around.
    ''' </summary>
    Declare Function timeGetTime Lib "winmm.dll" Alias "timeGetTime" () As UInteger
    Public encUni As Encoding = Encoding.GetEncoding("utf-16")
    Public encSjis As Encoding = Encoding.GetEncoding("shift-jis")
    Public Enum PRC
        _TALVILIO
        _MEW
        _ASCII
        _RTU
    End Enum
    Public Structure COMSET
        Dim Protocol As PRC
        Dim Port As String
        Dim Speed As String
        Dim Databit As String
        Dim Stopbit As StopBits
        Dim Parity As Parity
        Dim TimeOut As Integer
        Dim Sendwait As Integer
        Dim Handshake As Handshake
        Dim Encoding As System.Text.Encoding
        Dim RThreshold As Integer
        Dim InputBufSize As Integer
        Dim OutputBufSize As Integer
    End Structure

    Public Structure SENDDATA
        Dim strAdr As String
        Dim strSub As String
        Dim strCommand As String
        Dim strKoumoku As String
        Dim strDatanum As String
        Dim strBytenum As String
        Dim strData As String
        Dim Retry As Integer
        Dim InBuffer As String
        Dim OutBuffer As String
        Dim rxbff As String
        Dim rxpo As Integer
        Dim dataLength As Integer
        Dim chrlen As Integer
    End Structure

    Public Structure ALLPARASET
        Dim Comm As COMSET
        Dim SendDT As SENDDATA
    End Structure
    Public Structure CMD_RW
        Dim Read As String
        Dim Write As String
    End Structure
    ''' <summary>
    ''' Single module-wide parameter set, so all code in the project reads and writes the same port
    ''' settings and message fields through it.
    ''' </summary>
    Public STD As ALLPARASET
    Public Const STX As Integer = &H2 'Start-of-text character CTRL-B
    Public Const ETX As Integer = &H3 'End-of-text character CTRL-C
    Public Const ACK As Integer = &H6
    Public Const NAK As Integer = &H15
    Public Const ESC As Integer = &H1B 'escape code
    Public Const MSTX As Integer = &H25
    Public Const METX As Integer = &HD
    Public Const MACK As Integer = &H24
    Public Const MNAK As Integer = &H21
    Public Const MdSTX As Integer = &H3A
    Public Const MdCR As Integer = &HD
    Public Const MdLF As Integer = &HA
    Public BSuccessFlag As Boolean
    Public Event Retry(ByVal pt As Long)
    Public etime As Long
    Public ComStat As Short
    Public BuffStat As Short
    Public Nochecklen As Boolean
    ''' <summary>
    ''' Single-bit masks for a 16-bit Short. B15 is written as -32768 because bit 15 is the sign bit
    ''' and 32768 does not fit in a Short.
    ''' </summary>
    Public Const B0 As Short = 1
    Public Const B1 As Short = 2
    Public Const B2 As Short = 4
    Public Const B3 As Short = 8
    Public Const B4 As Short = 16
    Public Const B5 As Short = 32
    Public Const B6 As Short = 64
    Public Const B7 As Short = 128
    Public Const B8 As Short = 256
    Public Const B9 As Short = 512
    Public Const B10 As Short = 1024
    Public Const B11 As Short = 2048
    Public Const B12 As Short = 4096
    Public Const B13 As Short = 8192
    Public Const B14 As Short = 16384
    Public Const B15 As Short = -32768
    ''' <summary>
    ''' Adds the character codes modulo 256, then takes the two's complement so that data plus
    ''' checksum sums to zero modulo 256; for example, "AB" gives &amp;H41+&amp;H42=&amp;H83, and
    ''' -&amp;H83 And 255 = &amp;H7D, returned as "7D".
    ''' </summary>
    Public Function Mkchecksum(ByVal StrInput As String) As String 'CheckSum計算
        Dim i, k As Integer
        k = 0
        Dim cl As Integer = Len(StrInput)
        For i = 1 To cl
            k = (k + Asc(Mid$(StrInput, i, 1))) And 255
        Next i
        Mkchecksum = Right$("0" & Hex$(((Not k) + 1) And 255), 2)
    End Function
    ''' <summary>
    ''' XORs all character codes and pads the result to two hex digits; for example, "AB" gives
    ''' &amp;H41 Xor &amp;H42 = 3, returned as "03".
    ''' </summary>
    Public Function Mkchecksum2(ByVal StrInput As String) As String 'CheckSum計算
        Dim i, k As Integer
        k = 0
        Dim cl As Integer = Len(StrInput)
        For i = 1 To cl
            k = (k Xor Asc(Mid$(StrInput, i, 1))) And 255
        Next i
        Mkchecksum2 = Right$("0" & Hex$(k), 2)
    End Function
    ''' <summary>
    ''' Reads the input as hex-digit pairs, one byte per pair, sums the bytes modulo 256 and returns
    ''' the two's complement; for example, "0103" sums 1+3=4 and returns "FC".
    ''' </summary>
    Public Function Mkchecksum3(ByVal StrInput As String) As String 'CheckSum
        Dim i, k, n1, n2 As Integer
        Dim s As String
        k = 0
        s = ""
        Dim cl As Integer = Len(StrInput)
        ' Input of fewer than two characters holds no byte pair and returns an empty string.
        If cl >= 2 Then
            For i = 1 To cl Step 2
                n1 = Val("&H" & Mid$(StrInput, i, 1))
                n2 = Val("&H" & Mid$(StrInput, i + 1, 1))
                k = (k + (n1 * &H10 + n2)) And 255
            Next i
            s = Right$("0" & Hex$(((Not k) + 1) And 255), 2)
        End If
        Mkchecksum3 = s
    End Function
    ''' <summary>
    ''' CRC-16 with start value &amp;HFFFF and reflected polynomial &amp;HA001 (the Modbus CRC),
    ''' taken over bytes written as even-length hex text. The result is four hex digits with the low
    ''' byte first, so a register of &amp;H1234 returns "3412". An empty string yields no bytes and
    ''' returns "FFFF".
    ''' </summary>
    Public Function Mkchecksum4(ByVal strData As String) As String
        'ＣＲＣ値を求める
        Dim CRCReg As Integer
        Dim Data As Integer
        Dim l As Integer
        Dim MaxLen As Integer
        Dim i As Integer
        Dim j As Integer
        'CRCのデータ部の記憶
        Dim CalDat() As Byte
        Dim RetH, RetL As Integer
        '初期化
        CRCReg = &HFFFF
        'データをバイトデータに変換
        MaxLen = strData.Length / 2 - 1
        ReDim CalDat(MaxLen)
        For l = 0 To MaxLen
            CalDat(l) = Val("&H" + strData.Substring(l * 2, 2))
        Next l
        '計算開始
        For i = 0 To MaxLen
            Data = CalDat(i)
            CRCReg = CRCReg Xor Data
            ' Each pass shifts out one bit and XORs in the polynomial when that bit was 1, so
            ' eight passes consume one byte.
            For j = 1 To 8
                If (CRCReg And 1) Then
                    CRCReg = (CRCReg >> 1) Xor &HA001
                Else
                    CRCReg = CRCReg >> 1
                End If
            Next j
        Next i
        RetL = CRCReg And &HFF
        RetH = (&HFF00 And CRCReg) >> &H8
        '戻し
        Return Right$("00" & Hex(RetL), 2) + Right$("00" & Hex(RetH), 2)
    End Function
    ''' <summary>
    ''' Same CRC as Mkchecksum4, but it takes each character code as a byte and returns two
    ''' characters, low byte then high, ready to append to a character frame.
    ''' </summary>
    Public Function Mkchecksum5(ByVal strData As String) As String
        'ＣＲＣ値を求める
        Dim CRCReg As Integer = &HFFFF
        Dim Data As Integer
        Dim RetH, RetL As Integer
        '計算開始
        For i = 0 To strData.Length - 1
            Data = AscW(strData.Substring(i, 1))
            CRCReg = CRCReg Xor Data
            For j = 1 To 8
                If (CRCReg And 1) Then
                    CRCReg = (CRCReg >> 1) Xor &HA001
                Else
                    CRCReg = CRCReg >> 1
                End If
            Next j
        Next i
        RetL = CRCReg And &HFF
        RetH = (&HFF00 And CRCReg) >> &H8
        Return ChrW(RetL) + ChrW(RetH)
    End Function
End Module

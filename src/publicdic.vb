' Holds shared globals (a window title, three data-file path constants, an error flag and two
' strings) and helpers for hex strings and 7-bit packed text. Encode7Bit turns each character into
' 7 bits, prepends each group so the first character ends up rightmost, pads to whole bytes and
' emits hex from the right end. Decode7Bit reverses the hex byte order, expands it to bits and
' slices 7-bit groups from the right.
Imports System.Text
Module publicdic
    Public Maintitletxt As String = "برنامج نجم المبيعات - الة الخدمات - اتصالات - اصدار 5.00 ( ZTE ) "
    Public Const MainDbPath As String = "\data\mainvalue.ngm"
    Public Const MainDb2Path As String = "\data\svalues.ngm"
    Public Const MainDb3Path As String = "\data\icharge.ngm"
    Public Const maintitle As String = "نجم المبيعات"
    Public ErrorHappen As Boolean
    Public IMStand As String
    Public ChargePass As String
    Public Function Encode7Bit(ByVal Content As String) As String
        Dim aryContent() As Char
        Dim i As Integer
        aryContent = Content.ToCharArray()
        Dim A_7BitsCode, sRet As String
        ' For "AB", A gives 1000001 and B gives 1000010, so sRet becomes 10000101000001 (14 bits).
        For Each c As Char In aryContent
            A_7BitsCode = CharTo7Bits(c)
            sRet = A_7BitsCode & sRet
        Next

        ' Left-padding to a multiple of 8 keeps the first character's bits aligned in the lowest
        ' byte; the 14 bits above become 0010000101000001.
        If sRet.Length Mod 8 Then
            Dim PadNums As Integer
            PadNums = 8 - sRet.Length Mod 8
            For i = 1 To PadNums
                sRet = "0" & sRet
            Next
        End If
        Dim TempOct As String
        ' Bytes are read from the right end, so the example yields "41" then "21", giving "4121".
        For i = sRet.Length - 8 To 0 Step -8
            TempOct = TempOct & BitsToHex(Strings.Mid(sRet, i + 1, 8))
        Next
        Return TempOct
    End Function
    Public Function Decode7Bit(ByVal str7BitCode As String) As String
        Dim strHex As String
        Dim strBin As String

        strHex = InvertHexString(str7BitCode)
        ' Each hex pair is expanded to exactly 8 bits, so strBin's length is eight times the byte
        ' count.
        For i = 0 To strHex.Length - 1 Step 2
            strBin = strBin & ByteToBinary(Val("&H" & strHex.Substring(i, 2)))
        Next

        Dim max As Integer
        ' The bit length divided by 7 is rounded to an integer, and the loop below takes max - 1
        ' groups, each counted from the right end.
        max = strBin.Length / 7
        Dim strContent As String
        Dim bit As Integer
        For i = 1 To max - 1
            bit = BinaryToInt(strBin.Substring(strBin.Length - (i * 7), 7))
            ' A zero group is turned into 64 ('@'), matching CharTo7Bits, which encodes '@' as
            ' zero.
            If bit = 0 Then bit = 64
            strContent = strContent & ChrW(bit)
        Next
        Return strContent
    End Function
    Private Function BitsToHex(ByVal Bits As String) As String
        Dim Ret As String
        Dim i As Integer
        Dim eax As Integer
        For i = 0 To Bits.Length - 1
            ' Weights run from 2^7 down, so the first character of Bits is the most significant
            ' bit.
            eax = eax + Val(Strings.Mid(Bits, i + 1, 1)) * 2 ^ (7 - i)
        Next
        Ret = Format(eax, "X2")
        Return Ret

    End Function


    Private Function CharTo7Bits(ByVal c As Char) As String
        Dim i As Integer
        Dim sRet As String
        If c = "@" Then
            Return "0000000"
        End If
        ' Keeps only the low seven bits of the character code, written most significant first.
        For i = 0 To 6
            If ((Strings.Asc(c) And 2 ^ i) > 0) Then
                sRet = "1" & sRet
            Else
                sRet = "0" & sRet
            End If
        Next
        Return sRet
    End Function

    Public Function InvertHexString(ByVal HexString As String) As String
        Dim sb As New System.Text.StringBuilder
        For i As Integer = HexString.Length - 2 To 0 Step -2
            sb.Append(HexString.Substring(i, 2))
        Next i
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Reads the first two hex digits and strips them from the ByRef argument, so repeated calls
    ''' consume the string pair by pair.
    ''' </summary>
    Private Function GetByte(ByRef PDUCode As String) As Byte
        GetByte = Val("&H" & Strings.Mid(PDUCode, 1, 2))
        PDUCode = Strings.Mid(PDUCode, 3)
    End Function

    Private Function ByteToBinary(ByVal Dec As Byte) As String
        Dim TempB As Byte = Dec
        Dim sBin As String
        Do
            ' Remainders are prepended, building the binary digits most significant first, then
            ' padded to 8.
            sBin = TempB Mod 2 & sBin
            If TempB = 1 Or TempB = 0 Then Exit Do
            TempB = TempB \ 2
        Loop
        sBin = sBin.PadLeft(8, "0")
        Return sBin

    End Function

    Private Function BinaryToInt(ByVal Binary As String) As Integer
        Dim i As Integer
        For i = 0 To Binary.Length - 1
            BinaryToInt = BinaryToInt + Val(Binary.Substring(Binary.Length - i - 1, 1)) * 2 ^ i
        Next
    End Function

    Public Function StrToByteArray(ByVal str As String) As Byte()
        Dim returnByte() As Byte = New Byte(10000) {}
        ReDim returnByte(str.Length \ 2 - 1)
        For i As Integer = 0 To str.Length - 1 Step 2
            ' Each pair at position i fills index i / 2, so the input is expected to be an
            ' even-length run of hex digits.
            returnByte(i / 2) = System.Byte.Parse(str.Substring(i, 2), System.Globalization.NumberStyles.HexNumber)
        Next
        Return returnByte
    End Function

    Public Function InvertHexString3(ByVal HexString As String) As String
        Dim sb As New System.Text.StringBuilder
        For i As Integer = HexString.Length - 1 To 0 Step -1
            sb.Append(HexString.Substring(i, 1))
        Next i
        Return sb.ToString
    End Function
    Public Function chkMsgCode(ByVal str As String) As Boolean
        For k = 0 To str.Length - 1
            ' Each character must be a hex digit. An empty string returns True.
            If Not str.Substring(k, 1).ToUpper Like "[0-9A-F]" Then
                Return False
            End If
        Next
        Return True
    End Function
End Module

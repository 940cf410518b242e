' Stand-in for the third-party SMS.Encoder library, which no package registry serves. It holds
' only the members that frmSendSmsE calls and builds real GSM 03.40 SMS-SUBMIT PDUs: the
' service-centre part first, the 7-bit default alphabet packed into octets or UCS2, a relative
' validity period, the status-report bit and, for ConcatenatedShortMessage, one PDU a part with
' a concatenation header.
Imports System.Collections.Generic
Imports System.Text

Namespace SMS.Encoder
    Public Class SMS
        Public Enum ENUM_TP_DCS
            DefaultAlphabet = 0
            UCS2 = 8
        End Enum

        Public Enum ENUM_TP_VPF
            Relative_Format = &H10
        End Enum

        Public Enum ENUM_TP_VALID_PERIOD
            Maximum = 255
        End Enum

        Public Enum ENUM_TP_SRI
            No_SMS_Report = 0
            Request_SMS_Report = &H20
        End Enum

        ' The GSM 03.38 default alphabet: a character's index is its septet.
        Private Const GsmAlphabet As String = "@£$¥èéùìòÇ" & vbLf & "Øø" & vbCr & "ÅåΔ_ΦΓΛΩΠΨΣΘΞ" & ChrW(27) & "ÆæßÉ !""#¤%&'()*+,-./0123456789:;<=>?¡ABCDEFGHIJKLMNOPQRSTUVWXYZÄÖÑÜ§¿abcdefghijklmnopqrstuvwxyzäöñüà"

        Public Property ServiceCenterNumber As String
        Public Property TP_Status_Report_Request As ENUM_TP_SRI
        Public Property TP_Destination_Address As String
        Public Property TP_Data_Coding_Scheme As ENUM_TP_DCS
        Public Property TP_Message_Reference As Integer
        Public Property TP_Validity_Period As ENUM_TP_VALID_PERIOD
        Public Property TP_User_Data As String

        Public Function GetSMSPDUCode() As String
            Return Submit(If(TP_User_Data, ""), "")
        End Function

        ''' <summary>
        ''' One SMS-SUBMIT with Header (user-data header octets as hex, "" for none) before Text.
        ''' </summary>
        Protected Function Submit(ByVal Text As String, ByVal Header As String) As String
            Dim Pdu As New StringBuilder(Address(ServiceCenterNumber, True))
            Dim FirstOctet As Integer = &H1 Or ENUM_TP_VPF.Relative_Format Or TP_Status_Report_Request
            If Header.Length > 0 Then FirstOctet = FirstOctet Or &H40
            Pdu.Append(FirstOctet.ToString("X2"))
            Pdu.Append((TP_Message_Reference And &HFF).ToString("X2"))
            Pdu.Append(Address(TP_Destination_Address, False))
            Pdu.Append("00")
            Pdu.Append(CInt(TP_Data_Coding_Scheme).ToString("X2"))
            Pdu.Append((TP_Validity_Period And &HFF).ToString("X2"))
            Dim HeaderOctets As Integer = Header.Length \ 2
            If TP_Data_Coding_Scheme = ENUM_TP_DCS.UCS2 Then
                Pdu.Append((HeaderOctets + Text.Length * 2).ToString("X2")).Append(Header)
                For Each c As Char In Text
                    Pdu.Append(AscW(c).ToString("X4"))
                Next
            Else
                ' The header is padded with fill bits up to the next septet boundary.
                Dim HeaderSeptets As Integer = (HeaderOctets * 8 + 6) \ 7
                Pdu.Append((HeaderSeptets + Text.Length).ToString("X2")).Append(Header)
                Pdu.Append(Pack7Bit(Text, HeaderSeptets * 7 - HeaderOctets * 8))
            End If
            Return Pdu.ToString
        End Function

        ' The service centre's length counts octets with the type octet, a destination's counts digits.
        Private Shared Function Address(ByVal Number As String, ByVal ServiceCentre As Boolean) As String
            Number = If(Number, "")
            Dim Digits As String = Number.TrimStart("+"c)
            If Digits.Length = 0 Then Return If(ServiceCentre, "00", "0081")
            Dim Swapped As New StringBuilder
            Dim Padded As String = If(Digits.Length Mod 2 = 1, Digits & "F", Digits)
            For i As Integer = 0 To Padded.Length - 1 Step 2
                Swapped.Append(Padded(i + 1)).Append(Padded(i))
            Next
            Dim Length As Integer = If(ServiceCentre, 1 + Padded.Length \ 2, Digits.Length)
            Return Length.ToString("X2") & If(Number.StartsWith("+"), "91", "81") & Swapped.ToString
        End Function

        Private Shared Function Pack7Bit(ByVal Text As String, ByVal FillBits As Integer) As String
            Dim Octets As New StringBuilder
            Dim Bits As Integer = 0
            Dim Count As Integer = FillBits
            For Each c As Char In Text
                Dim Septet As Integer = GsmAlphabet.IndexOf(c)
                If Septet < 0 Then Septet = GsmAlphabet.IndexOf("?"c)
                Bits = Bits Or (Septet << Count)
                Count += 7
                Do While Count >= 8
                    Octets.Append((Bits And &HFF).ToString("X2"))
                    Bits >>= 8
                    Count -= 8
                Loop
            Next
            If Count > 0 Then Octets.Append((Bits And &HFF).ToString("X2"))
            Return Octets.ToString
        End Function
    End Class

    Public Class ConcatenatedShortMessage
        Inherits SMS

        Private Shared LastReference As Integer

        ''' <summary>
        ''' One PDU a part: 153 default-alphabet or 67 UCS2 characters each, behind the header
        ''' 05 00 03 (reference, parts, part number).
        ''' </summary>
        Public Function GetEMSPDUCode() As String()
            Dim Text As String = If(TP_User_Data, "")
            Dim PartLength As Integer = If(TP_Data_Coding_Scheme = ENUM_TP_DCS.UCS2, 67, 153)
            Dim Parts As Integer = Math.Max(1, (Text.Length + PartLength - 1) \ PartLength)
            LastReference = (LastReference + 1) Mod 256
            Dim Codes(Parts - 1) As String
            For i As Integer = 0 To Parts - 1
                Dim Header As String = "050003" & LastReference.ToString("X2") & Parts.ToString("X2") & (i + 1).ToString("X2")
                Codes(i) = Submit(Text.Substring(i * PartLength, Math.Min(PartLength, Text.Length - i * PartLength)), Header)
            Next
            Return Codes
        End Function
    End Class
End Namespace

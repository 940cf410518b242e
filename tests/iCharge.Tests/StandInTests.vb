Imports iCharge

Public Class CDataTests
    <Fact>
    Public Sub JetDateLiteralsBecomeDatesButNotInsideQuotedText()
        OnUi(Sub()
                 Dim Data = Db("icharge")
                 Data.DatabaseCommand("Insert Into shahnSms (edate,smstxt,telnum) Values (#" & Date.Today & "#, 'charged #" & Date.Today & "# ok', '01001234567')")
                 Dim Rows = Data.QueryDatabase("SELECT * FROM shahnSms where edate >= #" & Date.Today & "# and edate <= #" & Date.Today & "#")
                 Assert.Equal(1, Rows.Rows.Count)
                 Assert.Equal(Date.Today, CDate(Rows.Rows(0)("edate")))
                 Assert.Equal("charged #" & Date.Today & "# ok", Rows.Rows(0)("smstxt"))
                 Assert.Equal(0, Data.QueryDatabase("SELECT * FROM shahnSms where edate > #" & Date.Today & "#").Rows.Count)
             End Sub)
    End Sub

    <Fact>
    Public Sub NewFileGetsItsSchemaAndValWorksAsInJet()
        OnUi(Sub()
                 Dim Data = Db("mainvalue")
                 Data.DatabaseCommand("insert into IMPORTERS (ecode, ename) values ('0012', 'A')")
                 Assert.Equal("A", Data.QueryDatabase("SELECT * FROM IMPORTERS where val(ecode) = 12").Rows(0)("ename"))
                 Assert.Equal(12.5, CDbl(Data.QueryDatabase("SELECT val('12.5ab') as v").Rows(0)("v")))
                 Assert.Equal(0.0, CDbl(Data.QueryDatabase("SELECT val(null) as v").Rows(0)("v")))
                 Assert.ThrowsAny(Of Exception)(Sub() Data.QueryDatabase("SELECT * FROM NoSuchTable"))
             End Sub)
    End Sub
End Class

Public Class EncoderTests
    ' +20112008000 as the service centre: 07 octets, 91 international, digits swapped in pairs.
    Const Centre As String = "07910211028000F0"
    ' 01001234567 as the destination: 0B digits, 81 unknown type, digits swapped, F pads the odd one.
    Const Destination As String = "0B811000214365F7"

    Private Shared Function Message(ByVal Item As SMS.Encoder.SMS, ByVal Coding As SMS.Encoder.SMS.ENUM_TP_DCS, ByVal Text As String) As SMS.Encoder.SMS
        Item.ServiceCenterNumber = "+20112008000"
        Item.TP_Destination_Address = "01001234567"
        Item.TP_Status_Report_Request = SMS.Encoder.SMS.ENUM_TP_SRI.No_SMS_Report
        Item.TP_Data_Coding_Scheme = Coding
        Item.TP_Validity_Period = SMS.Encoder.SMS.ENUM_TP_VALID_PERIOD.Maximum
        Item.TP_User_Data = Text
        Return Item
    End Function

    <Fact>
    Public Sub SevenBitAndUcs2SubmitPdus()
        ' 11: SMS-SUBMIT with a relative validity period; MR 00, PID 00, DCS 00, VP FF, 5 septets;
        ' "hello" = 68 65 6C 6C 6F packed LSB first into E8 32 9B FD 06.
        Assert.Equal(Centre & "1100" & Destination & "0000FF05E8329BFD06", Message(New SMS.Encoder.SMS, SMS.Encoder.SMS.ENUM_TP_DCS.DefaultAlphabet, "hello").GetSMSPDUCode())
        ' DCS 08, 8 octets of UTF-16 big-endian; the status-report request sets bit 5 (31).
        Dim Arabic = Message(New SMS.Encoder.SMS, SMS.Encoder.SMS.ENUM_TP_DCS.UCS2, "سلام")
        Arabic.TP_Status_Report_Request = SMS.Encoder.SMS.ENUM_TP_SRI.Request_SMS_Report
        Assert.Equal(Centre & "3100" & Destination & "0008FF080633064406270645", Arabic.GetSMSPDUCode())
    End Sub

    <Fact>
    Public Sub LongMessageIsSplitWithAConcatenationHeader()
        Dim Parts = CType(Message(New SMS.Encoder.ConcatenatedShortMessage, SMS.Encoder.SMS.ENUM_TP_DCS.DefaultAlphabet, New String("a"c, 160)), SMS.Encoder.ConcatenatedShortMessage).GetEMSPDUCode()
        Assert.Equal(2, Parts.Length)
        ' 51: UDHI set. A0 = 160 septets: the 6 header octets take 7 septets (one fill bit), then 153.
        Dim Head = Centre & "5100" & Destination & "0000FFA0050003"
        Assert.StartsWith(Head, Parts(0))
        Dim Ref = Parts(0).Substring(Head.Length, 2)
        Assert.Equal(Head & Ref & "0201C2E170381C0E87", Parts(0).Substring(0, Head.Length + 2 + 4 + 14))
        Assert.Equal(Head.Length + 2 + 4 + 134 * 2, Parts(0).Length)
        ' The last 7 "a" (61) after one fill bit: 7 * 7 + 1 = 50 bits in 7 octets.
        Assert.Equal(Centre & "5100" & Destination & "0000FF0E050003" & Ref & "0202C2E170381C0E03", Parts(1))
    End Sub
End Class

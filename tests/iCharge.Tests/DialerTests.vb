Imports iCharge

Public Class DialerTests
    Private Shared Function Dialer(ParamArray Numbers() As String) As frmDialer
        publicdic.IMStand = ModemStandIn.Imei
        publicdic.ChargePass = ModemStandIn.Password
        Dim f = Open(iCharge.My.MyProject.Forms.frmDialer)
        f.lstNumbers.Items.AddRange(Numbers)
        f.lblCount.Text = Numbers.Length
        Return f
    End Function

    Private Shared Function Items(ByVal List As ListBox) As String()
        Return List.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray
    End Function

    Private Shared Function Rows(ByVal Sql As String) As String()
        Return Db("icharge").QueryDatabase(Sql).Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray
    End Function

    <Fact>
    Public Sub D1_ConnectsToTheModemWithTheCodesImeiAndShowsTheSignal()
        Using Modem As New ModemStandIn
            OnUi(Sub()
                     Dim f = Dialer()
                     Assert.Equal("Connected", f.lblConnect.Text)
                     Assert.Equal(Modem.Port, f.lblPort.Text)
                     Assert.Equal(ModemStandIn.Imei, f.lblIMEI.Text)
                     Assert.True(f.btnRun.Enabled)
                     Dim Deadline = Now.AddSeconds(5)
                     Do Until f.lblSignal.Text = "60 %" OrElse Now > Deadline
                         Application.DoEvents()
                     Loop
                     Assert.Equal("60 %", f.lblSignal.Text)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub D2_BalanceQueryShowsBalanceAndFirstBalance()
        Using Modem As New ModemStandIn(123.5)
            OnUi(Sub()
                     Dim f = Dialer()
                     f.btnCkBalance.PerformClick()
                     Assert.Equal("123.5", f.lblBalance.Text)
                     Assert.Equal("123.5", f.lblFirstBalance.Text)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub D3_RunChargesEachNumberAndRecordsTheConfirmations()
        Using Modem As New ModemStandIn(12)
            OnUi(Sub()
                     Dim f = Dialer("01000000001", "01000000002", "01000000003")
                     f.txtEmony.Text = "5"
                     f.btnRun.PerformClick()
                     Assert.Equal({"OK", "OK", "ERROR"}, Items(f.lstStatus))
                     Assert.Equal({"01000000001|5|1", "01000000002|5|1"}, Rows("SELECT telnum, emony, enum FROM shahnT order by telnum"))
                     Assert.Equal({"01000000001|5|7|1", "01000000002|5|2|1"}, Rows("SELECT telnum, emony, balance, f1 FROM shahnSms order by telnum"))
                     Assert.Equal("2", f.lblC01.Text)
                     Assert.Equal("1", f.lblC02.Text)
                     Assert.Equal("10", f.lblC03.Text)
                     Assert.Equal("2", f.lblSmsC.Text)
                     Assert.Equal("12", f.lblFirstBalance.Text)
                     Assert.Contains("لا يوجد رصيد كافى لتنفيذ العملية", f.txtInfo.Text)
                     Assert.Equal("هل تريد شحن الخطوط المحددة", Shown.Single)
                 End Sub)
        End Using
    End Sub
End Class

Imports iCharge

Public Class DialerTests
    Private Shared Function Dialer() As frmDialer
        publicdic.IMStand = ModemStandIn.Imei
        publicdic.ChargePass = ModemStandIn.Password
        Return Open(iCharge.My.MyProject.Forms.frmDialer)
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
End Class

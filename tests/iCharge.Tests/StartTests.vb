Imports iCharge

Public Class StartTests
    <Fact>
    Public Sub M1_StartFillsTheCombosFromTheDatabases()
        ' The rows are inserted before the form is opened because the combos are checked straight
        ' after Open with no refresh, so the form must fill them while it starts.
        OnUi(Sub()
                 Dim Main = Db("mainvalue")
                 Main.DatabaseCommand("insert into IMPORTERS (ecode, ename) values ('12', 'Importer A')")
                 Main.DatabaseCommand("insert into SELMEN (ecode, ename) values ('7', 'Client B')")
                 Main.DatabaseCommand("insert into saleMens (ecode, ename) values ('3', 'Salesman C')")
                 Main.DatabaseCommand("insert into CARDSIN (telnum, enum, Bag) values ('01001234567', 101, 5)")
                 Main.DatabaseCommand("insert into CARDSOUTCLI (telnum, enum) values ('01001234568', 202)")
                 Main.DatabaseCommand("insert into CARDSOUTCLIRET (telnum, enum) values ('01001234569', 303)")
                 Db("icharge").DatabaseCommand("insert into shahnT (telnum, enum) values ('01001234567', 9)")
                 Db("svalues").DatabaseCommand("insert into numsSaved (enums, ebag, telnum) values (4, 8, '01001234567')")

                 Dim f = Open(iCharge.My.MyProject.Forms.frmMain)

                 ' The code and name combos each begin with a fixed entry, "0000" and its paired
                 ' label, so importer 12 lands at index 1. The client and salesman combos are
                 ' likewise checked at index 1.
                 Assert.Equal({"0000", "12"}, f.cmbCCode1.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray)
                 Assert.Equal({"0كل الوكلاء", "Importer A"}, f.cmbCName1.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray)
                 Assert.Equal("Client B", f.cmbCName2.Items(1))
                 Assert.Equal("Salesman C", f.cmbCName3.Items(1))
                 Assert.Equal("101", f.cmbBills.Items(0).ToString)
                 Assert.Equal("202", f.cmbSale.Items(0).ToString)
                 Assert.Equal("303", f.cmbRets.Items(0).ToString)
                 ' Each value inserted above shows up as the first item of its combo: Bag from
                 ' CARDSIN, enum from shahnT, and enums and ebag from numsSaved.
                 Assert.Equal("5", f.cmbBag.Items(0).ToString)
                 Assert.Equal("9", f.cmbEnums.Items(0).ToString)
                 Assert.Equal("4", f.cmbEnumsW.Items(0).ToString)
                 Assert.Equal("8", f.cmbEbag.Items(0).ToString)
                 ' No IMEI source was filled, so this combo stays empty.
                 Assert.Empty(f.cmbIEMI.Items)
                 ' Opening the form also leaves icharge.ngm in DataDir.
                 Assert.True(File.Exists(Path.Combine(DataDir, "icharge.ngm")))
             End Sub)
    End Sub
End Class

Imports iCharge

''' <summary>
''' The .ngm files are deleted before each test by Harness, so every Db call here works on a
''' database holding only the rows this test inserts.
''' </summary>
Public Class CDataTests
    <Fact>
    Public Sub JetDateLiteralsBecomeDatesButNotInsideQuotedText()
        OnUi(Sub()
                 Dim Data = Db("icharge")
                 ' The date appears twice: as a #...# literal in the Values list and inside the
                 ' quoted smstxt text, so the assertions can check that only the unquoted one is
                 ' turned into a date.
                 Data.DatabaseCommand("Insert Into shahnSms (edate,smstxt,telnum) Values (#" & Date.Today & "#, 'charged #" & Date.Today & "# ok', '01001234567')")
                 Dim Rows = Data.QueryDatabase("SELECT * FROM shahnSms where edate >= #" & Date.Today & "# and edate <= #" & Date.Today & "#")
                 Assert.Equal(1, Rows.Rows.Count)
                 Assert.Equal(Date.Today, CDate(Rows.Rows(0)("edate")))
                 Assert.Equal("charged #" & Date.Today & "# ok", Rows.Rows(0)("smstxt"))
                 ' Both bounds on the line above equal Date.Today and match one row, while a
                 ' strict > matches none, so the stored edate is exactly today.
                 Assert.Equal(0, Data.QueryDatabase("SELECT * FROM shahnSms where edate > #" & Date.Today & "#").Rows.Count)
             End Sub)
    End Sub

    <Fact>
    Public Sub NewFileGetsItsSchemaAndValWorksAsInJet()
        OnUi(Sub()
                 Dim Data = Db("mainvalue")
                 Data.DatabaseCommand("insert into IMPORTERS (ecode, ename) values ('0012', 'A')")
                 ' The row only matches if val('0012') yields 12, with the leading zeros dropped.
                 Assert.Equal("A", Data.QueryDatabase("SELECT * FROM IMPORTERS where val(ecode) = 12").Rows(0)("ename"))
                 ' val reads the leading numeric part and stops at the first other character:
                 ' '12.5ab' gives 12.5 and null gives 0.
                 Assert.Equal(12.5, CDbl(Data.QueryDatabase("SELECT val('12.5ab') as v").Rows(0)("v")))
                 Assert.Equal(0.0, CDbl(Data.QueryDatabase("SELECT val(null) as v").Rows(0)("v")))
                 Assert.ThrowsAny(Of Exception)(Sub() Data.QueryDatabase("SELECT * FROM NoSuchTable"))
             End Sub)
    End Sub
End Class

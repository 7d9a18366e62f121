''' <summary>共通モジュール basZEBRA と zebra_net の規則</summary>
Public Class SharedTests

    <Fact>
    Public Sub Main_MakesDataFileFromSchemaAndKeepsIt()
        UI(Sub()
               Assert.True(IO.File.Exists(CURRENTDB))
               Assert.Equal(1L, SQL("SELECT 権限 FROM tblUSER WHERE ログインID = 'admin'"))
               Assert.True(New SampleIPrincipal("admin", "admin").Identity.IsAuthenticated)
               SQL("INSERT INTO tblUKETUKE (受付ID) VALUES ('A000001')")
               ' Main runs again over the existing data file. The row count staying at 1 shows the
               ' file is kept rather than rebuilt from the schema, and the PICT folder must exist
               ' afterward.
               Main()
               Assert.Equal(1L, SQL("SELECT Count(*) FROM tblUKETUKE"))
               Assert.True(IO.Directory.Exists(ZDLL.getIniVal("FOLDER", "PICT")))
           End Sub)
    End Sub

    <Fact>
    Public Sub CmbSET_FillsInOrderWithoutDoublingAndFromAColumn()
        UI(Sub()
               Dim cb As New ComboBox
               ' Called twice with the same arguments, the combo must still hold each 死因 entry
               ' once, in the order 老衰, 事故, 病気, その他.
               cmbSET(cb, "死因", "0")
               cmbSET(cb, "死因", "0")
               Assert.Equal({"老衰", "事故", "病気", "その他"}, cb.Items.Cast(Of String)().ToArray())
               SQL("INSERT INTO tblUKETUKE (受付ID, 種類) VALUES ('A1', '猫'), ('A2', '犬'), ('A3', '猫')")
               ' With フィールド内容, the items come from the 種類 column, each distinct value once: rows
               ' 猫, 犬, 猫 give 犬 then 猫.
               cmbSET(cb, "フィールド内容", "種類")
               Assert.Equal({"犬", "猫"}, cb.Items.Cast(Of String)().ToArray())
               Assert.Equal("5000", getOPTION("ご遺体", "お迎え", "金額"))
               ' getOPTION gives an empty string for an option that does not exist.
               Assert.Equal("", getOPTION("ご遺体", "無い", "金額"))
           End Sub)
    End Sub

    <Fact>
    Public Sub GetRENBAN_CountsOnFromTheHighestIdInUse()
        UI(Sub()
               Assert.Equal("A000001", getRENBAN())
               ' The next ID follows the highest in use across both tables. A000009 in tblOPTION
               ' beats A000007 in tblUKETUKE, giving A000010; with no rows at all the result is
               ' A000001.
               SQL("INSERT INTO tblUKETUKE (受付ID) VALUES ('A000007'), ('A000003')")
               SQL("INSERT INTO tblOPTION (受付ID, 商品) VALUES ('A000009', '花束')")
               Assert.Equal("A000010", getRENBAN())
           End Sub)
    End Sub

    <Fact>
    Public Sub PaymentTotals_PerReceptionAndMethod()
        UI(Sub()
               Assert.Equal("0", getNYUKIN_HISTORY("A000001"))
               ' A000001 has 12000 cash plus 3000 card, totalling 15,000 with a comma. A000002's
               ' 500 is not counted, and a method with no payments gives 0.
               SQL("INSERT INTO tblNYUKIN (受付ID, 入金額, 支払い方法) VALUES ('A000001', 12000, '現金'), ('A000001', 3000, 'カード'), ('A000002', 500, '現金')")
               Assert.Equal("15,000", getNYUKIN_HISTORY("A000001"))
               Assert.Equal("12,000", getNYUKIN_HISTORY2("A000001", "現金"))
               Assert.Equal("0", getNYUKIN_HISTORY2("A000001", "銀行振込"))
           End Sub)
    End Sub

    <Fact>
    Public Sub HOYO_Check_StoresAllFourFlags()
        UI(Sub()
               SQL("INSERT INTO tblUKETUKE (受付ID) VALUES ('A000001')")
               HOYO_Check("A000001", True, False, True, DBNull.Value)
               ' The four flags are joined with the SQL || operator. True, False, True and DBNull
               ' must read back as 1010, so DBNull is expected to be stored as 0.
               Assert.Equal("1010", SQL("SELECT 四十九日出席 || 百箇日出席 || 一周忌出席 || 三回忌出席 FROM tblUKETUKE"))
           End Sub)
    End Sub

    <Fact>
    Public Sub Ini_KeepsWhatSetIniValWrote()
        UI(Sub()
               ZDLL.setIniVal("COMP", "COMPNAME", "テスト霊園")
               ZDLL.setIniVal("NEW", "KEY", "1")
               Assert.Equal("テスト霊園", ZDLL.getIniVal("COMP", "COMPNAME"))
               Assert.Equal("1", ZDLL.getIniVal("NEW", "KEY"))
               ' The existing RENBAN TAX value must still read 0.1 after the other keys are
               ' written.
               Assert.Equal("0.1", ZDLL.getIniVal("RENBAN", "TAX"))
           End Sub)
    End Sub
End Class

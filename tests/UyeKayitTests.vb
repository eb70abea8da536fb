Imports Plates

''' <summary>Üye Kayıt (frmtbluye), opened from the main window's menu.</summary>
Public Class UyeKayitTests

    Shared Function Open() As frmtbluye
        Return Ui.Open(Of frmtbluye)(Ui.Menu.ÜyeKayıtToolStripMenuItem)
    End Function

    ''' <summary>
    ''' Fills only the fields Kaydet asks for, as the empty-field test below confirms. Meslek, email
    ''' and adres stay empty.
    ''' </summary>
    Shared Sub Fill(f As frmtbluye, ad As String, soyad As String, ucret As String)
        f.txt_nva_ad.Text = ad
        f.txt_nva_soyad.Text = soyad
        f.msk_dat_dogumtarihi.Text = "05.03.1990"
        f.txt_nva_telefon.Text = "5551234"
        f.msk_dat_kayittarihi.Text = "15.01.2026"
        f.msk_dat_odemetarihi.Text = "20.01.2026"
        f.txt_mny_kursucret.Text = ucret
    End Sub

    ''' <summary>Highlights the member's row and clicks it.</summary>
    Shared Sub ClickRow(f As frmtbluye, ad As String)
        ' Rows are matched by ad, so the names used with it must be unique within a test.
        Dim cell = f.dgv_tbl_uye.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("ad").Value) = ad).Cells("ad")
        f.dgv_tbl_uye.CurrentCell = cell
        ' Setting CurrentCell does not raise CellClick, so the click is raised by reflection. The
        ' form fills its fields from the click event.
        Ui.Raise(f.dgv_tbl_uye, "OnCellClick", New DataGridViewCellEventArgs(cell.ColumnIndex, cell.RowIndex))
    End Sub

    <Fact>
    Sub OpeningListsTheMembers()
        Ui.Run(Sub()
                   Ui.Member("Ali", "Yılmaz")
                   Ui.Member("Ayşe", "Işık")
                   Assert.Equal({"Ali Yılmaz", "Ayşe Işık"}, Ui.Names(Open().dgv_tbl_uye))
               End Sub)
    End Sub

    <Fact>
    Sub KaydetSavesAMemberAndTheGridShowsItsFeeInLira()
        Ui.Run(Sub()
                   Dim f = Open()
                   ' The fee uses a comma as the decimal separator, and the checks below expect it
                   ' stored as 1250.5.
                   Fill(f, "Şule", "Öztürk", "1250,50")
                   ' MessageOf returns "" when no message box appears, which here means the save
                   ' went through without complaint.
                   Assert.Equal("", Ui.MessageOf(Sub() f.btnkaydet.PerformClick()))

                   Dim row = Ui.Table("select * from tbl_uye").Rows(0)
                   Assert.Equal("Şule Öztürk", row("ad") & " " & row("soyad"))
                   ' "05.03.1990" must be stored as 5 March 1990, day first.
                   Assert.Equal(New Date(1990, 3, 5), CDate(row("dogumtarihi")))
                   Assert.Equal(New Date(2026, 1, 20), CDate(row("odemetarihi")))
                   Assert.Equal(1250.5D, CDec(row("kursucret")))
                   Assert.Equal({"Şule Öztürk"}, Ui.Names(f.dgv_tbl_uye))
                   ' The grid must format the fee with a dot for thousands, a comma for decimals
                   ' and the lira sign.
                   Assert.Equal("1.250,50 ₺", f.dgv_tbl_uye.Rows(0).Cells("kursucret").FormattedValue)
               End Sub)
    End Sub

    <Fact>
    Sub KaydetAsksForTheFirstEmptyFieldInScreenOrderAndSavesNothing()
        Ui.Run(Sub()
                   Dim f = Open()
                   ' Each pair is the message expected while that field, and every one after it,
                   ' is empty, plus the action that then fills the field. The list order is the
                   ' order Kaydet checks the fields.
                   Dim steps As New List(Of Tuple(Of String, Action)) From {
                       Tuple.Create(Of String, Action)("Adı giriniz", Sub() f.txt_nva_ad.Text = "Ali"),
                       Tuple.Create(Of String, Action)("Soyadı giriniz", Sub() f.txt_nva_soyad.Text = "Yılmaz"),
                       Tuple.Create(Of String, Action)("Doğum Tarihini Seçiniz", Sub() f.msk_dat_dogumtarihi.Text = "05.03.1990"),
                       Tuple.Create(Of String, Action)("Telefonu Giriniz", Sub() f.txt_nva_telefon.Text = "5551234"),
                       Tuple.Create(Of String, Action)("Kayıt Tarihini Seçiniz", Sub() f.msk_dat_kayittarihi.Text = "15.01.2026"),
                       Tuple.Create(Of String, Action)("Ödeme Tarihini Seçiniz", Sub() f.msk_dat_odemetarihi.Text = "20.01.2026"),
                       Tuple.Create(Of String, Action)("Kurs Ücretini giriniz", Sub() f.txt_mny_kursucret.Text = "1500")}
                   For Each s In steps
                       ' Each refused save must leave tbl_uye empty before the next field is
                       ' filled.
                       Assert.Equal(s.Item1, Ui.MessageOf(Sub() f.btnkaydet.PerformClick()))
                       Assert.Equal(0, Ui.Table("select * from tbl_uye").Rows.Count)
                       s.Item2.Invoke()
                   Next
                   ' Once all seven required fields are set, Kaydet shows no message and saves
                   ' exactly one row.
                   Assert.Equal("", Ui.MessageOf(Sub() f.btnkaydet.PerformClick()))
                   Assert.Equal(1, Ui.Table("select * from tbl_uye").Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Sub ARowClickFillsTheFieldsAndGuncelleOverwritesThatMember()
        Ui.Run(Sub()
                   ' The two fees differ, so the update can be seen to change only Ali's row.
                   Ui.Member("Ali", "Yılmaz", 1500)
                   Ui.Member("Veli", "Kaya", 900)
                   Dim f = Open()
                   ClickRow(f, "Ali")
                   Assert.Equal("Yılmaz", f.txt_nva_soyad.Text)
                   Assert.Equal("05.03.1990", f.msk_dat_dogumtarihi.Text)
                   ' Compared as decimals, so the test does not fix how the form formats the fee
                   ' text.
                   Assert.Equal(1500D, CDec(f.txt_mny_kursucret.Text))

                   f.txt_nva_soyad.Text = "Yıldırım"
                   f.txt_mny_kursucret.Text = "1750"
                   f.btnguncelle.PerformClick()
                   ' Güncelle reports success through an empty lbluyari, not a message box.
                   Assert.Equal("", f.lbluyari.Text)
                   Assert.Equal({"Ali Yıldırım", "Veli Kaya"}, Ui.Names(f.dgv_tbl_uye))
                   ' DataTable.Select filters the read rows in memory. Fields that were not
                   ' edited, such as dogumtarihi, must keep their values.
                   Dim ali = Ui.Table("select * from tbl_uye").Select("ad = 'Ali'")(0)
                   Assert.Equal(1750D, CDec(ali("kursucret")))
                   Assert.Equal(New Date(1990, 3, 5), CDate(ali("dogumtarihi")))
               End Sub)
    End Sub

    <Fact>
    Sub SilDeletesOnlyAMemberWithNoAttendanceOrPaymentRows()
        Ui.Run(Sub()
                   Dim takip = Ui.Member("Takip", "Var")
                   Dim hesap = Ui.Member("Hesap", "Var")
                   Dim ikisi = Ui.Member("İkisi", "Var")
                   Ui.Member("Hiç", "Yok")
                   For Each id In {takip, ikisi}
                       ' The ISO "2026-01-15" form needs no dateformat setting, unlike the
                       ' dd.MM.yyyy strings used elsewhere.
                       Ui.Exec("insert into hrk_uyetakip(uye_id, gelistarihi, yoklamadurum) values(@p0, @p1, @p2)", id, "2026-01-15", 1)
                   Next
                   For Each id In {hesap, ikisi}
                       Ui.Exec("insert into hrk_uyehesap(uye_id, odemetarih, kursucret, odemedurum) values(@p0, @p1, @p2, @p3)", id, "2026-01-15", 1500D, 1)
                   Next
                   Dim f = Open()
                   ' İkisi has rows in both tables yet gets the attendance message, so attendance
                   ' rows are checked before payment rows.
                   For Each refused In {Tuple.Create("Takip", "Üye Takipte İşlem Görmüş"), Tuple.Create("Hesap", "Üye Ödemede İşlem Görmüş"), Tuple.Create("İkisi", "Üye Takipte İşlem Görmüş")}
                       ClickRow(f, refused.Item1)
                       f.btnsil.PerformClick()
                       Assert.Equal(refused.Item2, f.lbluyari.Text)
                   Next
                   ClickRow(f, "Hiç")
                   f.btnsil.PerformClick()
                   Assert.Equal("", f.lbluyari.Text)
                   ' Only "Hiç Yok", with no rows in either table, is deleted. The grid and table
                   ' both keep the other three.
                   Assert.Equal({"Hesap Var", "İkisi Var", "Takip Var"}, Ui.Names(f.dgv_tbl_uye))
                   Assert.Equal(3, Ui.Table("select * from tbl_uye").Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Sub TheSearchBoxListsTheMembersWhoseAdSoyadStartsWithTheText()
        Ui.Run(Sub()
                   Ui.Member("Ali", "Yılmaz")
                   Ui.Member("Alican", "Yurt")
                   Ui.Member("Veli", "Ali")
                   Dim f = Open()
                   ' "ali y" must match only the start of "Ali Yılmaz". "Ali" also matches "Alican
                   ' Yurt" but not "Veli Ali". An empty box lists all three.
                   f.txtara.Text = "ali y"
                   Assert.Equal({"Ali Yılmaz"}, Ui.Names(f.dgv_tbl_uye))
                   f.txtara.Text = "Ali"
                   Assert.Equal({"Ali Yılmaz", "Alican Yurt"}, Ui.Names(f.dgv_tbl_uye))
                   f.txtara.Text = ""
                   Assert.Equal(3, Ui.Names(f.dgv_tbl_uye).Length)
               End Sub)
    End Sub

    <Fact>
    Sub TheDateButtonsPutThePickedDateInTheirField()
        Ui.Run(Sub()
                   Dim f = Open()
                   ' The day is raised before each use, giving 5, 6 and 7 March. Each field gets a
                   ' different date, so a button filling the wrong field would fail.
                   Dim day = 4
                   For Each pair In {Tuple.Create(f.btndogtarsec, f.msk_dat_dogumtarihi), Tuple.Create(f.btnkayittarihsec, f.msk_dat_kayittarihi), Tuple.Create(f.btnodemetarihsec, f.msk_dat_odemetarihi)}
                       day += 1
                       Ui.WithDialog(Sub() pair.Item1.PerformClick(), Sub(d) CType(d, frmtarihsaat).dtp_dat_tarih.Value = New Date(2001, 3, day))
                       Assert.Equal(New Date(2001, 3, day).ToString("dd.MM.yyyy"), pair.Item2.Text)
                   Next
               End Sub)
    End Sub

    ''' <summary>
    ''' From the text boxes: Mono's MaskedTextBox raises no KeyPress, so the date fields' handlers
    ''' don't run under Mono.
    ''' </summary>
    <Fact>
    Sub EnterMovesFromATextBoxToTheNextFieldInEntryOrder()
        Ui.Run(Sub()
                   Dim f = Open()
                   ' Each pair is a control and the one Enter must move focus to. Pairs starting
                   ' from a date field are left out, as the comment above explains.
                   Dim pairs As Control()() = {New Control() {f.txt_nva_ad, f.txt_nva_soyad}, New Control() {f.txt_nva_soyad, f.msk_dat_dogumtarihi},
                                               New Control() {f.txt_nva_meslek, f.txt_nva_telefon}, New Control() {f.txt_nva_telefon, f.txt_nva_email},
                                               New Control() {f.txt_nva_email, f.msk_dat_kayittarihi}, New Control() {f.txt_mny_kursucret, f.txt_nva_adres},
                                               New Control() {f.txt_nva_adres, f.btnkaydet}}
                   For Each pair In pairs
                       ' ChrW(Keys.Enter) is the carriage-return character a real Enter key press
                       ' delivers.
                       Ui.Raise(pair(0), "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Enter)))
                       Assert.Same(pair(1), f.ActiveControl)
                   Next
               End Sub)
    End Sub

    <Fact>
    Sub ADateTheServerCanNotReadShowsItsMessageAndSavesNothing()
        Ui.Run(Sub()
                   Dim f = Open()
                   Fill(f, "Ali", "Yılmaz", "1500")
                   ' 31.02.2026 passes the mask but is not a real date. The warning must quote it,
                   ' and tbl_uye must stay empty.
                   f.msk_dat_odemetarihi.Text = "31.02.2026"
                   f.btnkaydet.PerformClick()
                   Assert.Contains("31.02.2026", f.lbluyari.Text)
                   Assert.Equal(0, Ui.Table("select * from tbl_uye").Rows.Count)
               End Sub)
    End Sub
End Class

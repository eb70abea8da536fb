Imports Plates

''' <summary>
''' Payments: Üye Ödeme (frmhrkuyehesap), Üye Ödeme Liste (frmlstuyehesapliste) and the two yearly
''' reports, rpaylikhesap and rpayliktoplam.
''' </summary>
Public Class HesapTests
    Shared ReadOnly Aylar As String() = {"Ocak", "Subat", "Mart", "Nisan", "Mayis", "Haziran", "Temmuz", "Agustos", "Eylul", "Ekim", "Kasim", "Aralik"}
    Shared ReadOnly BuAy As String = Aylar(Date.Today.Month - 1)

    ''' <summary>This month's rows of hrk_uyehesap, as "uye_id:kursucret:odemedurum", sorted.</summary>
    Shared Function ThisMonth() As String()
        Return Ui.Table("select * from hrk_uyehesap").Rows.Cast(Of DataRow).
            Where(Function(r) CDate(r("odemetarih")).ToString("yyyyMM") = Date.Today.ToString("yyyyMM")).
            Select(Function(r) CStr(r("uye_id") & ":" & CDec(r("kursucret")).ToString("0.00") & ":" & If(CBool(r("odemedurum")), 1, 0))).OrderBy(Function(s) s).ToArray()
    End Function

    Shared Sub Row(uyeId As Integer, odeme As String, ucret As Decimal, odendi As Integer)
        Ui.Exec("set dateformat dmy insert into hrk_uyehesap(uye_id, odemetarih, kursucret, odemedurum) values(@p0, @p1, @p2, @p3)", uyeId, odeme, ucret, odendi)
    End Sub

    Shared Function Dates(grid As DataGridView) As String()
        Return grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CDate(r.Cells("odemetarih").Value).ToString("dd.MM.yy")).ToArray()
    End Function

    <Fact>
    Sub OpeningUyeOdemeListsTheFeesAndGivesEachMemberOneRowForTheMonth()
        Ui.Run(Sub()
                   Dim ali = Ui.Member("Ali", "Yılmaz", 1500)
                   Dim ayse = Ui.Member("Ayşe", "Işık", 1250.5D)
                   Dim f = Ui.Open(Of frmhrkuyehesap)(Ui.Menu.ÜyeHesapToolStripMenuItem)
                   Assert.Equal("1.500,00 ₺", f.dgv_tbl_uye.Rows(Ui.RowOf(f.dgv_tbl_uye, "Ali")).Cells("kursucret").FormattedValue)
                   f.Close()
                   Ui.Open(Of frmhrkuyehesap)(Ui.Menu.ÜyeHesapToolStripMenuItem)
                   Assert.Equal({ali & ":1500,00:0", ayse & ":1250,50:0"}, ThisMonth())
               End Sub)
    End Sub

    <Fact>
    Sub TickingMarksThisMonthPaidUntickingUnpaidAndAMissingRowIsAdded()
        Ui.Run(Sub()
                   Dim ayse = Ui.Member("Ayşe", "Işık", 1250.5D)
                   Dim f = Ui.Open(Of frmhrkuyehesap)(Ui.Menu.ÜyeHesapToolStripMenuItem)
                   Ui.Tick(f.dgv_tbl_uye, 0, "odemedurum", True)
                   Assert.Equal({ayse & ":1250,50:1"}, ThisMonth())
                   Ui.Tick(f.dgv_tbl_uye, 0, "odemedurum", False)
                   Assert.Equal({ayse & ":1250,50:0"}, ThisMonth())

                   Ui.vtb.islem("delete from hrk_uyehesap")
                   Ui.Tick(f.dgv_tbl_uye, 0, "odemedurum", True)
                   Assert.Equal({ayse & ":1250,50:1"}, ThisMonth())

                   Ui.Click(f.dgv_tbl_uye, f.dgv_tbl_uye.NewRowIndex, "odemedurum")
                   Assert.Equal({ayse & ":1250,50:1"}, ThisMonth())
               End Sub)
    End Sub

    <Fact>
    Sub ReopeningOrSearchingUyeOdemeShowsWhoPaidThisMonth()
        Ui.Run(Sub()
                   Row(Ui.Member("Ali", "Yılmaz"), Date.Today.ToString("dd.MM.yyyy"), 1500, 1)
                   Row(Ui.Member("Ayşe", "Işık"), Date.Today.AddMonths(-1).ToString("dd.MM.yyyy"), 1500, 1)
                   Dim f = Ui.Open(Of frmhrkuyehesap)(Ui.Menu.ÜyeHesapToolStripMenuItem)
                   Assert.Equal({"Ali"}, Ui.Ticked(f.dgv_tbl_uye, "odemedurum"))
                   f.txtara.Text = "a"
                   Assert.Equal({"Ali"}, Ui.Ticked(f.dgv_tbl_uye, "odemedurum"))
               End Sub)
    End Sub

    <Fact>
    Sub UyeOdemesSearchBoxAndItsButtonToUyeOdemeListe()
        Ui.Run(Sub()
                   Ui.Member("Ali", "Yılmaz")
                   Ui.Member("Veli", "Ali")
                   Dim f = Ui.Open(Of frmhrkuyehesap)(Ui.Menu.ÜyeHesapToolStripMenuItem)
                   f.txtara.Text = "ali"
                   Assert.Equal({"Ali Yılmaz"}, Ui.Names(f.dgv_tbl_uye))
                   f.btnfisliste.PerformClick()
                   Assert.True(f.IsDisposed)
                   Assert.True(Ui.Forms.frmlstuyehesapliste.Visible)
               End Sub)
    End Sub

    <Fact>
    Sub UyeOdemeListeOpensOnThisMonthsRowsNewestFirstWithFeesInLira()
        Ui.Run(Sub()
                   Dim ali = Ui.Member("Ali", "Yılmaz")
                   Dim ayse = Ui.Member("Ayşe", "Işık")
                   Row(ali, Date.Today.AddMonths(-1).ToString("dd.MM.yyyy"), 1500, 1)
                   Row(ali, Date.Today.ToString("dd.MM.yyyy"), 1500, 1)
                   Row(ayse, Date.Today.ToString("dd.MM.yyyy"), 1250.5D, 0)
                   Dim grid = Ui.Open(Of frmlstuyehesapliste)(Ui.Menu.ÜyeHesapListeToolStripMenuItem).dgv_tbl_uye
                   Assert.Equal({ayse, ali}, grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CInt(r.Cells("uye_id").Value)))
                   Assert.Equal("1.250,50 ₺", grid.Rows(0).Cells("kursucret").FormattedValue)
               End Sub)
    End Sub

    <Fact>
    Sub AraFiltersByNameDatesPaidUnpaidYearAndMonth()
        Ui.Run(Sub()
                   Dim ali = Ui.Member("Ali", "Yılmaz")
                   Dim ayse = Ui.Member("Ayşe", "Işık")
                   Row(ali, "05.03.2025", 1500, 1)
                   Row(ayse, "25.03.2025", 1500, 0)
                   Row(ali, "14.04.2025", 1500, 0)
                   Row(ali, "14.04.2024", 1500, 1)
                   Dim f = Ui.Open(Of frmlstuyehesapliste)(Ui.Menu.ÜyeHesapListeToolStripMenuItem)
                   Dim ara = Function(ad As String, tarih1 As String, tarih2 As String, odendi As Boolean, odenmedi As Boolean, yil As String, ay As Integer) As String()
                                 f.btntemizle.PerformClick()
                                 f.txt_nva_soyad.Text = ad
                                 f.msk_dat_odemetarih1.Text = tarih1
                                 f.msk_dat_odemetarih2.Text = tarih2
                                 f.chkodendi.Checked = odendi
                                 f.chkodemedi.Checked = odenmedi
                                 f.cmbyil.Text = yil
                                 If ay > 0 Then f.cmbay.SelectedIndex = ay - 1
                                 f.btnara.PerformClick()
                                 Return Dates(f.dgv_tbl_uye)
                             End Function
                   Assert.Equal({"14.04.24", "14.04.25", "05.03.25"}, ara("ali", "", "", False, False, "", 0))
                   Assert.Equal({"25.03.25"}, ara("", "25.03.2025", "", False, False, "", 0))
                   Assert.Equal({"14.04.24", "25.03.25", "05.03.25"}, ara("", "", "25.03.2025", False, False, "", 0))
                   Assert.Equal({"14.04.25", "25.03.25"}, ara("", "25.03.2025", "14.04.2025", False, False, "", 0))
                   Assert.Equal({"14.04.24", "05.03.25"}, ara("", "", "", True, False, "", 0))
                   Assert.Equal({"14.04.25", "25.03.25"}, ara("", "", "", False, True, "", 0))
                   Assert.Equal(4, ara("", "", "", True, True, "", 0).Length)
                   Assert.Equal({"14.04.25", "25.03.25", "05.03.25"}, ara("", "", "", False, False, "2025", 0))
                   Assert.Equal({"14.04.25"}, ara("", "", "", False, False, "2025", 4))
               End Sub)
    End Sub

    <Fact>
    Sub PickingAMonthListsThatMonthOfTheChosenYear()
        Ui.Run(Sub()
                   Dim ali = Ui.Member("Ali", "Yılmaz")
                   Row(ali, "05.03.2025", 1500, 1)
                   Row(ali, "14.04.2025", 1500, 0)
                   Row(ali, "14.04.2024", 1500, 1)
                   Dim f = Ui.Open(Of frmlstuyehesapliste)(Ui.Menu.ÜyeHesapListeToolStripMenuItem)
                   f.cmbyil.Text = "2025"
                   f.cmbay.SelectedIndex = 3
                   Assert.Equal({"14.04.25"}, Dates(f.dgv_tbl_uye))
               End Sub)
    End Sub

    <Fact>
    Sub TypingANameADateOrTickingABoxFiltersByThatAlone()
        Ui.Run(Sub()
                   Dim ali = Ui.Member("Ali", "Yılmaz")
                   Dim ayse = Ui.Member("Ayşe", "Işık")
                   Row(ali, "05.03.2025", 1500, 1)
                   Row(ayse, "25.03.2025", 1500, 0)
                   Dim f = Ui.Open(Of frmlstuyehesapliste)(Ui.Menu.ÜyeHesapListeToolStripMenuItem)
                   f.txt_nva_soyad.Text = "ay"
                   Assert.Equal({"Ayşe Işık"}, Ui.Names(f.dgv_tbl_uye))
                   f.msk_dat_odemetarih1.Text = "05.03.2025"
                   Assert.Equal({"Ali Yılmaz"}, Ui.Names(f.dgv_tbl_uye))
                   f.chkodemedi.Checked = True
                   Assert.Equal({"Ayşe Işık"}, Ui.Names(f.dgv_tbl_uye))
               End Sub)
    End Sub

    <Fact>
    Sub TheDateButtonsFillTheDateFieldsAndTemizleEmptiesTheFilters()
        Ui.Run(Sub()
                   Dim f = Ui.Open(Of frmlstuyehesapliste)(Ui.Menu.ÜyeHesapListeToolStripMenuItem)
                   Ui.WithDialog(Sub() f.btnkasatarihsec.PerformClick(), Sub(d) CType(d, frmtarihsaat).dtp_dat_tarih.Value = New Date(2025, 3, 5))
                   Ui.WithDialog(Sub() f.btnsontarihsec.PerformClick(), Sub(d) CType(d, frmtarihsaat).dtp_dat_tarih.Value = New Date(2025, 3, 25))
                   Assert.Equal("05.03.2025", f.msk_dat_odemetarih1.Text)
                   Assert.Equal("25.03.2025", f.msk_dat_odemetarih2.Text)

                   f.txt_nva_soyad.Text = "Ali"
                   f.chkodendi.Checked = True
                   f.chkodemedi.Checked = True
                   f.btntemizle.PerformClick()
                   Assert.Equal({"", "  .  .", "  .  .", "", ""}, {f.txt_nva_soyad.Text, f.msk_dat_odemetarih1.Text, f.msk_dat_odemetarih2.Text, f.cmbyil.Text, f.cmbay.Text})
                   Assert.False(f.chkodendi.Checked Or f.chkodemedi.Checked)
               End Sub)
    End Sub

    <Fact>
    Sub SilDeletesTheHighlightedRowAndListsThisMonthAgain()
        Ui.Run(Sub()
                   Dim ali = Ui.Member("Ali", "Yılmaz")
                   Dim ayse = Ui.Member("Ayşe", "Işık")
                   Row(ali, Date.Today.ToString("dd.MM.yyyy"), 1500, 1)
                   Row(ayse, Date.Today.ToString("dd.MM.yyyy"), 1500, 0)
                   Row(ayse, "25.03.2025", 1500, 0)
                   Dim f = Ui.Open(Of frmlstuyehesapliste)(Ui.Menu.ÜyeHesapListeToolStripMenuItem)
                   f.dgv_tbl_uye.CurrentCell = f.dgv_tbl_uye.Rows(1).Cells("ad")
                   f.btnsil.PerformClick()
                   Assert.Equal({"Ayşe Işık"}, Ui.Names(f.dgv_tbl_uye))
                   Assert.Equal(2, Ui.Table("select * from hrk_uyehesap").Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Sub AraWithAYearOrADateItCantReadShowsWhy()
        Ui.Run(Sub()
                   Dim f = Ui.Open(Of frmlstuyehesapliste)(Ui.Menu.ÜyeHesapListeToolStripMenuItem)
                   f.cmbyil.Text = "2o25"
                   f.btnara.PerformClick()
                   Assert.Contains("2o25", f.lbluyari.Text)
                   f.btntemizle.PerformClick()
                   f.msk_dat_odemetarih1.Text = "31.02.2025"
                   f.btnara.PerformClick()
                   Assert.Contains("31.02.2025", f.lbluyari.Text)
               End Sub)
    End Sub

    ''' <summary>The colour that the grid's CellFormatting gives a cell.</summary>
    Shared Function Colour(grid As DataGridView, row As Integer, column As String) As Color
        Dim args As New DataGridViewCellFormattingEventArgs(grid.Columns(column).Index, row, grid.Rows(row).Cells(column).Value, GetType(String), New DataGridViewCellStyle)
        Ui.Raise(grid, "OnCellFormatting", args)
        Return args.CellStyle.BackColor
    End Function

    <Fact>
    Sub AylikOdemeRaporuShowsOdendiOrOdenmediForEachMonthOfTheYear()
        Ui.Run(Sub()
                   Dim ali = Ui.Member("Ali", "Yılmaz")
                   Dim ayse = Ui.Member("Ayşe", "Işık")
                   Ui.Member("Veli", "Kaya")
                   Dim f = Ui.Open(Of frmhrkuyehesap)(Ui.Menu.ÜyeHesapToolStripMenuItem)
                   Ui.Tick(f.dgv_tbl_uye, Ui.RowOf(f.dgv_tbl_uye, "Ali"), "odemedurum", True)
                   Row(ali, "05.03.2025", 1500, 1)

                   Dim r = Ui.Open(Of rpaylikhesap)(Ui.Menu.AylıkÖdemeRaporuToolStripMenuItem)
                   Assert.Equal({"Ali Yılmaz", "Ayşe Işık", "Veli Kaya"}, Ui.Names(r.dgv_tbl_uye))
                   Assert.Equal({"ÖDENDİ", "ÖDENMEDİ", "ÖDENMEDİ"}, r.dgv_tbl_uye.Rows.Cast(Of DataGridViewRow).Take(3).Select(Function(x) CStr(x.Cells(BuAy).Value)))
                   Assert.Equal(Color.LightGreen, Colour(r.dgv_tbl_uye, 0, BuAy))
                   Assert.Equal(Color.LightCoral, Colour(r.dgv_tbl_uye, 1, BuAy))

                   r.txt_nva_soyad.Text = "ay"
                   Assert.Equal({"Ayşe Işık"}, Ui.Names(r.dgv_tbl_uye))
                   r.txt_nva_soyad.Text = ""
                   r.cmbyil.SelectedItem = "2025"
                   Assert.Equal({"Ali Yılmaz", "Ayşe Işık", "Veli Kaya"}, Ui.Names(r.dgv_tbl_uye))
                   Assert.Equal({"ÖDENDİ", "ÖDENMEDİ"}, {r.dgv_tbl_uye.Rows(0).Cells("Mart").Value, r.dgv_tbl_uye.Rows(1).Cells("Mart").Value})
                   Assert.Equal("ÖDENMEDİ", r.dgv_tbl_uye.Rows(0).Cells("Nisan").Value)

                   r.cmbyil.Text = ""
                   r.txt_nva_soyad.Text = "ay"
                   Assert.Equal(3, Ui.Names(r.dgv_tbl_uye).Length)
               End Sub)
    End Sub

    <Fact>
    Sub ToplamAylikOdemeRaporuSumsThePaidFeesOfEachMonthAndTheYear()
        Ui.Run(Sub()
                   Ui.Member("Ali", "Yılmaz", 1500)
                   Ui.Member("Ayşe", "Işık", 1250.5D)
                   Ui.Member("Veli", "Kaya", 900)
                   Dim f = Ui.Open(Of frmhrkuyehesap)(Ui.Menu.ÜyeHesapToolStripMenuItem)
                   Ui.Tick(f.dgv_tbl_uye, Ui.RowOf(f.dgv_tbl_uye, "Ali"), "odemedurum", True)
                   Ui.Tick(f.dgv_tbl_uye, Ui.RowOf(f.dgv_tbl_uye, "Ayşe"), "odemedurum", True)
                   Row(Ui.Member("Can", "Ak"), "05.03.2025", 700, 1)

                   Dim r = Ui.Open(Of rpayliktoplam)(Ui.Menu.ToplamAylıkÖdemeRaporuToolStripMenuItem)
                   Assert.Equal("2.750,50 ₺", r.dgv_tbl_uye.Rows(0).Cells(BuAy).FormattedValue)
                   Assert.Equal("2.750,50 ₺", r.lbltoplamodenen.Text)
                   r.cmbyil.SelectedItem = "2025"
                   Assert.Equal("700,00 ₺", r.dgv_tbl_uye.Rows(0).Cells("Mart").FormattedValue)
                   Assert.Equal("700,00 ₺", r.lbltoplamodenen.Text)
                   r.cmbyil.SelectedItem = "2029"
                   Assert.Equal("0,00 ₺", r.lbltoplamodenen.Text)
               End Sub)
    End Sub
End Class

Imports Plates

''' <summary>Attendance: Üye Takip (frmhrkuyetakip) and Üye Takip Liste (frmlstuyetakipliste).</summary>
Public Class TakipTests

    Shared Function OpenTakip() As frmhrkuyetakip
        Return Ui.Open(Of frmhrkuyetakip)(Ui.Menu.ÜyeTakipToolStripMenuItem)
    End Function

    Shared Function OpenListe() As frmlstuyetakipliste
        Return Ui.Open(Of frmlstuyetakipliste)(Ui.Menu.ÜyeTakipListeToolStripMenuItem)
    End Function

    ''' <summary>Today's rows of hrk_uyetakip, as "uye_id:yoklamadurum", sorted.</summary>
    Shared Function Today() As String()
        ' Dates are compared in memory with Date.Today, so a stored gelistarihi with a time of day
        ' would not count as today. The tick becomes 1 or 0 to give keys such as "7:1". The keys
        ' are sorted as strings, so "10:0" comes before "9:0".
        Return Ui.Table("select * from hrk_uyetakip").Rows.Cast(Of DataRow).
            Where(Function(r) CDate(r("gelistarihi")) = Date.Today).
            Select(Function(r) CStr(r("uye_id") & ":" & If(CBool(r("yoklamadurum")), 1, 0))).OrderBy(Function(s) s).ToArray()
    End Function

    Shared Sub Row(uyeId As Integer, gelis As String, geldi As Integer)
        ' The date is passed as a string such as "05.03.2025". "set dateformat dmy" makes SQL
        ' Server read it as day.month.year when it converts it into the column.
        Ui.Exec("set dateformat dmy insert into hrk_uyetakip(uye_id, gelistarihi, yoklamadurum) values(@p0, @p1, @p2)", uyeId, gelis, geldi)
    End Sub

    <Fact>
    Sub OpeningUyeTakipGivesEachMemberOneRowForTodayHoweverOftenItOpens()
        Ui.Run(Sub()
                   Dim ids = {Ui.Member("Ali", "Yılmaz"), Ui.Member("Ayşe", "Işık"), Ui.Member("Veli", "Kaya")}
                   ' Names sorts its result, so this check does not depend on the grid's row
                   ' order.
                   Assert.Equal({"Ali Yılmaz", "Ayşe Işık", "Veli Kaya"}, Ui.Names(OpenTakip().dgv_tbl_uye))
                   ' The form is opened three times in all, with one close between. Today must
                   ' still hold exactly one unticked row per member, so repeated opens must not
                   ' add duplicate rows.
                   OpenTakip().Close()
                   OpenTakip()
                   Assert.Equal(ids.Select(Function(id) id & ":0").OrderBy(Function(s) s), Today())
               End Sub)
    End Sub

    <Fact>
    Sub TickingWritesOneForTodayUntickingZeroAndAMissingRowIsAdded()
        Ui.Run(Sub()
                   Dim ali = Ui.Member("Ali", "Yılmaz")
                   Dim f = OpenTakip()
                   ' Tick sets the cell value and then raises OnCellContentClick. The form must
                   ' write today's row with 1, and with 0 on the untick below.
                   Ui.Tick(f.dgv_tbl_uye, 0, "yoklamadurum", True)
                   Assert.Equal({ali & ":1"}, Today())
                   Ui.Tick(f.dgv_tbl_uye, 0, "yoklamadurum", False)
                   Assert.Equal({ali & ":0"}, Today())

                   ' Today's row is deleted behind the grid's back. The next tick must insert a
                   ' new row rather than only update one.
                   Ui.vtb.islem("delete from hrk_uyetakip")
                   Ui.Tick(f.dgv_tbl_uye, 0, "yoklamadurum", True)
                   Assert.Equal({ali & ":1"}, Today())

                   ' A click on the grid's empty new-row line must leave hrk_uyetakip unchanged.
                   Ui.Click(f.dgv_tbl_uye, f.dgv_tbl_uye.NewRowIndex, "yoklamadurum")
                   Assert.Equal({ali & ":1"}, Today())
               End Sub)
    End Sub

    <Fact>
    Sub ReopeningOrSearchingShowsWhoCameToday()
        Ui.Run(Sub()
                   ' "." is a literal in a custom date format, so this gives a dd.MM.yyyy string
                   ' that the dmy insert in Row reads back as today.
                   Row(Ui.Member("Ali", "Yılmaz"), Date.Today.ToString("dd.MM.yyyy"), 1)
                   Ui.Member("Ayşe", "Işık")
                   Dim f = OpenTakip()
                   ' Ticked counts only cells whose value equals a boxed True. Ali's stored 1 must
                   ' therefore come back as a ticked check box, and Ayşe, with no row, as
                   ' unticked.
                   Assert.Equal({"Ali"}, Ui.Ticked(f.dgv_tbl_uye, "yoklamadurum"))
                   ' "a" matches both members, and only Ali must stay ticked. The attendance state
                   ' must survive re-filtering.
                   f.txtara.Text = "a"
                   Assert.Equal({"Ali"}, Ui.Ticked(f.dgv_tbl_uye, "yoklamadurum"))
               End Sub)
    End Sub

    <Fact>
    Sub TheSearchBoxListsTheMembersWhoseAdSoyadStartsWithTheText()
        Ui.Run(Sub()
                   Ui.Member("Ali", "Yılmaz")
                   ' Veli Ali has "Ali" only as soyad, so a match on the start of "ad soyad"
                   ' excludes him. The lowercase "ali" must still match "Ali".
                   Ui.Member("Veli", "Ali")
                   Dim f = OpenTakip()
                   f.txtara.Text = "ali"
                   Assert.Equal({"Ali Yılmaz"}, Ui.Names(f.dgv_tbl_uye))
               End Sub)
    End Sub

    <Fact>
    Sub ItsButtonOpensUyeTakipListeAndClosesUyeTakip()
        Ui.Run(Sub()
                   Dim f = OpenTakip()
                   ' After the click, this form must be disposed and the default list form
                   ' instance must be visible.
                   f.btnfisliste.PerformClick()
                   Assert.True(f.IsDisposed)
                   Assert.True(Ui.Forms.frmlstuyetakipliste.Visible)
               End Sub)
    End Sub

    <Fact>
    Sub UyeTakipListeOpensOnTodaysRowsNewestFirst()
        Ui.Run(Sub()
                   Dim ali = Ui.Member("Ali", "Yılmaz")
                   Dim ayse = Ui.Member("Ayşe", "Işık")
                   ' The month-old row must not appear on opening. Both of today's rows share a
                   ' date, so the expected Ayşe-then-Ali order is the reverse of insertion.
                   Row(ali, Date.Today.AddMonths(-1).ToString("dd.MM.yyyy"), 1)
                   Row(ali, Date.Today.ToString("dd.MM.yyyy"), 1)
                   Row(ayse, Date.Today.ToString("dd.MM.yyyy"), 0)
                   Dim grid = OpenListe().dgv_tbl_uye
                   Assert.Equal({ayse, ali}, grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CInt(r.Cells("uye_id").Value)))
               End Sub)
    End Sub

    <Fact>
    Sub AraFiltersByNameByEachCaseOfTheDatesAndByGelenlerGelmeyenler()
        Ui.Run(Sub()
                   Dim ali = Ui.Member("Ali", "Yılmaz")
                   Dim ayse = Ui.Member("Ayşe", "Işık")
                   Row(ali, "05.03.2025", 1)
                   Row(ayse, "25.03.2025", 0)
                   Row(ali, "14.04.2025", 0)
                   Dim f = OpenListe()
                   ' Sets every filter, clicks Ara, and returns the listed dates as dd.MM in grid
                   ' order, so each case below checks both which rows appear and their order.
                   Dim ara = Function(ad As String, tarih1 As String, tarih2 As String, geldi As Boolean, gelmedi As Boolean) As String()
                                 f.txt_nva_soyad.Text = ad
                                 f.msk_dat_gelistarihi1.Text = tarih1
                                 f.msk_dat_gelistarihi2.Text = tarih2
                                 f.chkgeldi.Checked = geldi
                                 f.chkgelmedi.Checked = gelmedi
                                 f.btnara.PerformClick()
                                 Return f.dgv_tbl_uye.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).
                                     Select(Function(r) CDate(r.Cells("gelistarihi").Value).ToString("dd.MM")).ToArray()
                             End Function
                   ' "ali y" matches the start of "Ali Yılmaz", so both of Ali's rows appear,
                   ' newest first: 14.04 then 05.03.
                   Assert.Equal({"14.04", "05.03"}, ara("ali y", "", "", False, False))
                   ' With only the first date given, only that exact day is listed.
                   Assert.Equal({"25.03"}, ara("", "25.03.2025", "", False, False))
                   ' With only the second date given, rows on or before it are listed: 25.03 and
                   ' 05.03, but not 14.04.
                   Assert.Equal({"25.03", "05.03"}, ara("", "", "25.03.2025", False, False))
                   ' With both dates given, the range is inclusive at both ends: 25.03 through
                   ' 14.04.
                   Assert.Equal({"14.04", "25.03"}, ara("", "25.03.2025", "14.04.2025", False, False))
                   ' Geldi alone keeps rows with yoklamadurum 1, and gelmedi alone keeps rows with
                   ' 0. With both boxes ticked, all three rows are listed.
                   Assert.Equal({"05.03"}, ara("", "", "", True, False))
                   Assert.Equal({"14.04", "25.03"}, ara("", "", "", False, True))
                   Assert.Equal({"14.04", "25.03", "05.03"}, ara("", "", "", True, True))
                   ' The filters combine: Ali's April rows where he did not come leaves only
                   ' 14.04.
                   Assert.Equal({"14.04"}, ara("ali", "01.04.2025", "30.04.2025", False, True))
               End Sub)
    End Sub

    <Fact>
    Sub TypingANameADateOrTickingABoxFiltersByThatAlone()
        Ui.Run(Sub()
                   Dim ali = Ui.Member("Ali", "Yılmaz")
                   Dim ayse = Ui.Member("Ayşe", "Işık")
                   Row(ali, "05.03.2025", 1)
                   Row(ayse, "25.03.2025", 0)
                   Dim f = OpenListe()
                   ' No Ara click is made here, so typing itself must filter.
                   f.txt_nva_soyad.Text = "ay"
                   Assert.Equal({"Ayşe Işık"}, Ui.Names(f.dgv_tbl_uye))
                   ' The name "ay" is still in the box, yet Ali is expected. A date change must
                   ' filter by the date alone and ignore the other fields.
                   f.msk_dat_gelistarihi1.Text = "05.03.2025"
                   Assert.Equal({"Ali Yılmaz"}, Ui.Names(f.dgv_tbl_uye))
                   ' Ticking gelmedi in turn ignores the date and name still entered, giving
                   ' Ayşe's single 0 row.
                   f.chkgelmedi.Checked = True
                   Assert.Equal({"Ayşe Işık"}, Ui.Names(f.dgv_tbl_uye))
               End Sub)
    End Sub

    <Fact>
    Sub TheDateButtonsFillTheDateFieldsAndTemizleEmptiesTheFilters()
        Ui.Run(Sub()
                   Dim f = OpenListe()
                   ' WithDialog finds the modal frmtarihsaat, sets its picker and closes it. Each
                   ' button must then copy the date into its field as dd.MM.yyyy.
                   Ui.WithDialog(Sub() f.btnkasatarihsec.PerformClick(), Sub(d) CType(d, frmtarihsaat).dtp_dat_tarih.Value = New Date(2025, 3, 5))
                   Ui.WithDialog(Sub() f.btnsontarihsec.PerformClick(), Sub(d) CType(d, frmtarihsaat).dtp_dat_tarih.Value = New Date(2025, 3, 25))
                   Assert.Equal("05.03.2025", f.msk_dat_gelistarihi1.Text)
                   Assert.Equal("25.03.2025", f.msk_dat_gelistarihi2.Text)

                   f.txt_nva_soyad.Text = "Ali"
                   f.chkgeldi.Checked = True
                   f.chkgelmedi.Checked = True
                   f.btntemizle.PerformClick()
                   ' An emptied masked date field still reads "  .  ." because its literal
                   ' separators stay in Text.
                   Assert.Equal({"", "  .  .", "  .  ."}, {f.txt_nva_soyad.Text, f.msk_dat_gelistarihi1.Text, f.msk_dat_gelistarihi2.Text})
                   Assert.False(f.chkgeldi.Checked Or f.chkgelmedi.Checked)
               End Sub)
    End Sub

    <Fact>
    Sub SilDeletesTheHighlightedRowAndListsTodaysRowsAgain()
        Ui.Run(Sub()
                   Dim ali = Ui.Member("Ali", "Yılmaz")
                   Dim ayse = Ui.Member("Ayşe", "Işık")
                   Row(ali, Date.Today.ToString("dd.MM.yyyy"), 1)
                   Row(ayse, Date.Today.ToString("dd.MM.yyyy"), 0)
                   Row(ayse, "25.03.2025", 0)
                   Dim f = OpenListe()
                   ' The list is newest first, so row 1 is Ali's row for today. Only CurrentCell
                   ' is set, so Sil must act on the highlighted row.
                   f.dgv_tbl_uye.CurrentCell = f.dgv_tbl_uye.Rows(1).Cells("ad")
                   f.btnsil.PerformClick()
                   ' An empty lbluyari marks success. Afterwards the grid lists today's rows
                   ' again, and only Ayşe's is left. Her older row is untouched, so two rows
                   ' remain in the table.
                   Assert.Equal("", f.lbluyari.Text)
                   Assert.Equal({"Ayşe Işık"}, Ui.Names(f.dgv_tbl_uye))
                   Assert.Equal(2, Ui.Table("select * from hrk_uyetakip").Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Sub AraWithADateItCantReadShowsWhy()
        Ui.Run(Sub()
                   Dim f = OpenListe()
                   ' 31.02.2025 fits the mask but is not a real date. The warning must quote the
                   ' entered text.
                   f.msk_dat_gelistarihi1.Text = "31.02.2025"
                   f.btnara.PerformClick()
                   Assert.Contains("31.02.2025", f.lbluyari.Text)
               End Sub)
    End Sub

    <Fact>
    Sub SilWithNoRowShowsItsMessage()
        Ui.Run(Sub()
                   Dim f = OpenListe()
                   ' The list opens empty here, so Sil has no row to delete and must put a message
                   ' in lbluyari.
                   f.btnsil.PerformClick()
                   Assert.NotEqual("", f.lbluyari.Text)
               End Sub)
    End Sub
End Class

Imports Plates

''' <summary>Ara and Yeni on Üye Kayıt: operator1's "sorgula" and "temizle" on the panel pnl_tbl_uye.</summary>
Public Class AraYeniTests

    Shared Function Members() As frmtbluye
        Ui.Member("Ali", "Yılmaz", 1500)
        Ui.Exec("set dateformat dmy update tbl_uye set kayittarihi = @p0 where uye_id = @p1", "10.02.2026", Ui.Member("Ayşe", "Yılmaz", 1250.5D))
        Ui.Member("Veli", "Kaya", 1500)
        Return UyeKayitTests.Open()
    End Function

    <Fact>
    Sub AraListsTheMembersMatchingTheFilledFieldThenEmptiesTheFields()
        Ui.Run(Sub()
                   Dim f = Members()
                   f.txt_nva_soyad.Text = "Yıl"
                   f.btnara.PerformClick()
                   Assert.Equal({"Ali Yılmaz", "Ayşe Yılmaz"}, Ui.Names(f.dgv_tbl_uye))
                   Assert.Equal("", f.txt_nva_soyad.Text)
               End Sub)
    End Sub

    <Fact>
    Sub AraFiltersByEveryFilledFieldOfItsKindAndListsAllWhenNoneIsFilled()
        Ui.Run(Sub()
                   Dim f = Members()
                   f.txt_nva_soyad.Text = "Yılmaz"
                   f.txt_mny_kursucret.Text = "1500"
                   f.btnara.PerformClick()
                   Assert.Equal({"Ali Yılmaz"}, Ui.Names(f.dgv_tbl_uye))

                   f.msk_dat_kayittarihi.Text = "10.02.2026"
                   f.btnara.PerformClick()
                   Assert.Equal({"Ayşe Yılmaz"}, Ui.Names(f.dgv_tbl_uye))

                   f.btnara.PerformClick()
                   Assert.Equal(3, Ui.Names(f.dgv_tbl_uye).Length)
               End Sub)
    End Sub

    <Fact>
    Sub YeniEmptiesEveryField()
        Ui.Run(Sub()
                   Dim f = UyeKayitTests.Open()
                   UyeKayitTests.Fill(f, "Ali", "Yılmaz", "1500")
                   f.txt_nva_meslek.Text = "Mimar"
                   f.txt_nva_email.Text = "ali@example.com"
                   f.txt_nva_adres.Text = "Ankara"
                   f.btnyeni.PerformClick()
                   For Each field In f.pnl_tbl_uye.Controls.OfType(Of TextBoxBase)
                       Assert.Equal(If(TypeOf field Is MaskedTextBox, "  .  .", ""), field.Text)
                   Next
               End Sub)
    End Sub

    ''' <summary>
    ''' Through sorgula, which Ara runs: Ara's yeni, run next, empties lbluyari again.
    ''' </summary>
    <Fact>
    Sub ADateThatCanNotBeReadShowsItsMessage()
        Ui.Run(Sub()
                   Dim f = Members()
                   f.msk_dat_dogumtarihi.Text = "31.02.2020"
                   f.sorgula()
                   Assert.NotEqual("", f.lbluyari.Text)
                   Assert.Equal(3, Ui.Names(f.dgv_tbl_uye).Length)
               End Sub)
    End Sub
End Class

''' <summary>
''' Serves as a date picker for other forms. When the picker's value changes, the date is written as
''' short date text into one masked field on frmtbluye, frmlstuyetakipliste or frmlstuyehesapliste,
''' chosen by the text of secim, and that field is passed to vtb.tarihduzelt. Closing the calendar
''' drop-down closes this form.
''' </summary>
Public Class frmtarihsaat
    ''' <summary>
    ''' Used by every case below, and only for its tarihduzelt method.
    ''' </summary>
    Private vtb As New veritabani
    Private Sub frmtarihsaat_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
    Private Sub dtp_dat_tarih_ValueChanged(sender As Object, e As EventArgs) Handles dtp_dat_tarih.ValueChanged
        ' Text that matches no case writes nothing. ToShortDateString follows the current
        ' culture's short date pattern.
        Select Case secim.Text
            Case "dogumtarihi"
                frmtbluye.msk_dat_dogumtarihi.Text = dtp_dat_tarih.Value.ToShortDateString
                vtb.tarihduzelt(frmtbluye.msk_dat_dogumtarihi)
            Case "kayittarihi"
                frmtbluye.msk_dat_kayittarihi.Text = dtp_dat_tarih.Value.ToShortDateString
                vtb.tarihduzelt(frmtbluye.msk_dat_kayittarihi)
            Case "odemetarihi"
                frmtbluye.msk_dat_odemetarihi.Text = dtp_dat_tarih.Value.ToShortDateString
                vtb.tarihduzelt(frmtbluye.msk_dat_odemetarihi)
            Case "gelistarihi1"
                frmlstuyetakipliste.msk_dat_gelistarihi1.Text = dtp_dat_tarih.Value.ToShortDateString
                vtb.tarihduzelt(frmlstuyetakipliste.msk_dat_gelistarihi1)
            Case "gelistarihi2"
                frmlstuyetakipliste.msk_dat_gelistarihi2.Text = dtp_dat_tarih.Value.ToShortDateString
                vtb.tarihduzelt(frmlstuyetakipliste.msk_dat_gelistarihi2)
            Case "odemetarihi1"
                frmlstuyehesapliste.msk_dat_odemetarih1.Text = dtp_dat_tarih.Value.ToShortDateString
                vtb.tarihduzelt(frmlstuyehesapliste.msk_dat_odemetarih1)
            Case "odemetarihi2"
                frmlstuyehesapliste.msk_dat_odemetarih2.Text = dtp_dat_tarih.Value.ToShortDateString
                vtb.tarihduzelt(frmlstuyehesapliste.msk_dat_odemetarih2)
        End Select
    End Sub

    ''' <summary>
    ''' If the drop-down closes without the value changing, no target field is written before the
    ''' form closes.
    ''' </summary>
    Private Sub dtp_dat_tarih_CloseUp(sender As Object, e As EventArgs) Handles dtp_dat_tarih.CloseUp
        Me.Close()
    End Sub
End Class

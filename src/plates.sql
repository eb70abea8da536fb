-- The database of Plates, as a SQL Server takes it: run batch by batch, split at the GO lines.
CREATE TABLE tbl_uye (
    uye_id int IDENTITY(1,1) PRIMARY KEY,
    ad nvarchar(50),
    soyad nvarchar(50),
    dogumtarihi date,
    meslek nvarchar(50),
    telefon nvarchar(20),
    email nvarchar(100),
    kayittarihi date,
    odemetarihi date,
    kursucret money,
    adres nvarchar(250)
)
GO
CREATE TABLE hrk_uyetakip (
    uyetakip_id int IDENTITY(1,1) PRIMARY KEY,
    uye_id int,
    gelistarihi date,
    yoklamadurum bit
)
GO
CREATE TABLE hrk_uyehesap (
    uyehesap_id int IDENTITY(1,1) PRIMARY KEY,
    uye_id int,
    odemetarih date,
    kursucret money,
    odemedurum bit
)
GO
CREATE VIEW view_uyetakip AS
SELECT t.uyetakip_id, t.uye_id, u.ad, u.soyad, u.telefon, u.kayittarihi, t.gelistarihi, t.yoklamadurum
FROM hrk_uyetakip AS t INNER JOIN tbl_uye AS u ON u.uye_id = t.uye_id
GO
CREATE VIEW view_uyehesap AS
SELECT h.uyehesap_id, h.uye_id, u.ad, u.soyad, u.telefon, h.odemetarih, h.kursucret, h.odemedurum
FROM hrk_uyehesap AS h INNER JOIN tbl_uye AS u ON u.uye_id = h.uye_id
GO

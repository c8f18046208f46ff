' ObredexCommon: the maker's shared library, written from its callers in ZalmeRix (not a stand-in).
Imports System.ComponentModel

Namespace ObredexCommon.Obredex.Enums

    ''' <summary>Module codes as stored in TEKAKTMODUL, TTANAKTTIP.MODUL, ADRMODUL and TOZKOD.MODUL.</summary>
    Public Enum Moduller As Integer
        <Description("Müşteri")> Cari = 2
        <Description("Müşteri Adayı")> Musteri_Adayi = 43
        <Description("Fiyat Teklifi")> FiyatTeklifi = 100
        <Description("Teklif")> Teklif = 101
        <Description("Satınalma Teklifi")> Satınalmateklif = 106
        <Description("Servis")> Servis = 124
        <Description("Servis Teklif")> ServisTeklif = 125
        <Description("Obredex Teklif")> ObredexTeklif = 1003
    End Enum

    ''' <summary>Which application variant runs (0 is none of them).</summary>
    Public Enum Uygulama As Integer
        Olacak_Teklif = 1
        Satis_Teklif = 2
        Casablanca = 3
    End Enum

End Namespace

Namespace ObredexCommon.Obredex.Yetki

    ''' <summary>Attendance (PDKS) rights; the value is TKULYETKI.YETKI.</summary>
    Public Enum PDKS As Integer
        Yoklama_Bildirim = 1
        Yoklama_Ekle = 2
    End Enum

End Namespace

Namespace ObredexCommon.Obredex.Params

    Public NotInheritable Class ParamList
        Public NotInheritable Class CRM
            ''' <summary>1: users of the same department see each other's activities. Written into SQL as a number.</summary>
            Public Shared GDepartmanAktiviteGor As Integer = 0
        End Class
    End Class

End Namespace

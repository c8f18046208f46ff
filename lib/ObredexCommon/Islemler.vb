' ObredexCommon: the maker's shared library, written from its callers in ZalmeRix (not a stand-in).
Imports System.Data.SqlClient

Namespace ObredexCommon

    ''' <summary>
    ''' The session of the running program. FrmAnamenu fills it; every member exists from the start so
    ''' callers can assign fields of KulInfo/Path, fill DtKullanicilar and read Config(0).
    ''' </summary>
    Public NotInheritable Class Islemler
        Public Shared ApplicationName As String
        Public Shared KulKod As String
        Public Shared KulAdi As String
        Public Shared KulDepartman As String = ""
        Public Shared KulSevNo As Integer
        Public Shared KulInfo As New KullaniciBilgisi
        Public Shared MasterName As String
        Public Shared SirketName As String
        Public Shared Command As SqlCommand
        Public Shared LayoutPath As String
        Public Shared Path As New YolBilgisi
        Public Shared DtKullanicilar As New DataTable
        Public Shared Uygulama As Obredex.Enums.Uygulama = Obredex.Enums.Uygulama.Olacak_Teklif
        ''' <summary>Module licences: one entry, no optional module active.</summary>
        Public Shared Config As New List(Of ModulAyar) From {New ModulAyar}

        ''' <summary>The user's TKULDETAY values the program reads.</summary>
        Public Class KullaniciBilgisi
            Public KULYETKIKOD As Integer
            Public KULYONETICI As Integer
            ''' <summary>"1": the user sees every user's activities.</summary>
            Public KULACIKLAMA1 As String = ""
        End Class

        Public Class YolBilgisi
            Public DizaynPath As String
        End Class

        Public Class ModulAyar
            Public MdlObredexTeklif As Boolean
            Public MdlTeklif As Boolean
            Public MdlSatisSonrasiDestekTeklif As Boolean
            Public MdlYerlesimAnalizi As Boolean
        End Class
    End Class

End Namespace

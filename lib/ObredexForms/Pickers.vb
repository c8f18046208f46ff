' ObredexForms: the maker's shared forms, written from their callers in ZalmeRix (not a stand-in).
Imports System.Data.SqlClient
Imports ObredexCommon
Imports ObredexCommon.Obredex.Ekranlar
Imports ObredexCommon.Obredex.Enums

Namespace ObredexForms

    ''' <summary>Users of MasterName..TKULDETAY; several can be chosen.</summary>
    Public Class FrmListKulKart
        Inherits FrmListe

        Public Class IResult
            Public Property KulKod As String
        End Class

        Public Result As New List(Of IResult)

        Public Sub New()
            ' The public constructor always opens in dialog mode with multi-select.
            Me.New(True, True)
        End Sub

        Protected Sub New(formdialog As Boolean, cokluSecim As Boolean)
            ' MasterName is concatenated in as the database name, so it must be set before this
            ' runs.
            MyBase.New("Kullanıcılar", "SELECT KULKOD,KULADI FROM " & Islemler.MasterName & "..TKULDETAY ORDER BY KULADI", formdialog, cokluSecim)
        End Sub

        Protected Overrides Sub Sec(satirlar As List(Of DataRow))
            ' Result is replaced on each confirmation, in grid order, with trimmed codes.
            Result = satirlar.Select(Function(r) New IResult With {.KulKod = Deger(r, "KULKOD")}).ToList()
        End Sub
    End Class

    ''' <summary>Users of MasterName..TKULDETAY; one is chosen.</summary>
    Public Class FrmListKullanici
        Inherits FrmListKulKart

        Public Sub New(formdialog As Boolean)
            ' Passing False here limits the choice to one user.
            MyBase.New(formdialog, False)
        End Sub
    End Class

    ''' <summary>The special codes (TOZKOD) of one number and module.</summary>
    Public Class FrmListOzkod
        Inherits FrmListe

        Public Class IResult
            Public Property OzKod As String
        End Class

        Public Result As New List(Of IResult)

        Public Sub New(ozkodNo As Integer, modul As Moduller)
            ' Always opens as a single-choice dialog. The module goes in as its integer code, such
            ' as 43 for Musteri_Adayi.
            MyBase.New("Özel Kodlar", "SELECT OZKOD,ACIKLAMA FROM TOZKOD WHERE OZKODNO=@OZKODNO AND MODUL=@MODUL ORDER BY OZKOD", True, False,
                       New SqlParameter("@OZKODNO", ozkodNo), New SqlParameter("@MODUL", CInt(modul)))
        End Sub

        Protected Overrides Sub Sec(satirlar As List(Of DataRow))
            ' Result holds one code, because multi-select is off.
            Result = satirlar.Select(Function(r) New IResult With {.OzKod = Deger(r, "OZKOD")}).ToList()
        End Sub
    End Class

End Namespace

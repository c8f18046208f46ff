' Loads the TEKAKTILG rows that match a module, reference number, code and row number into the
' grid. The constructor binds the user picker to the shared user table.
Imports System.Data.SqlClient

Public Class userAktiviteList
    Private msg As New ObredexCommon.Obredex.Editors.Messages
#Region "Sub-New"
    Public Sub New()
        InitializeComponent()


        ' The picker stores KULKOD as its value and shows KULADI.
        Me.secKullanici.DataSource = ObredexCommon.Islemler.DtKullanicilar
        Me.secKullanici.ValueMember = "KULKOD"
        Me.secKullanici.DisplayMember = "KULADI"
    End Sub
#End Region

#Region "Getir"
    Public Sub Getir(ByVal refno As Integer, ByVal sirano As Integer, ByVal kod As String, ByVal modul As Integer)

        Dim Con As New SqlClient.SqlConnection(ObredexCommon.Islemler.Command.Connection.ConnectionString)
        Try
            If Con.State = ConnectionState.Open Then Con.Close()
            Con.Open()
            Dim cmd As New SqlClient.SqlCommand()
            cmd.Connection = Con
            cmd.CommandText = "select * FROM TEKAKTILG " & vbCrLf & _
                              "WHERE TEKAKTILGMODUL=@modul AND TEKAKTILGREFNO=@refno AND TEKAKTILGKOD=@kod AND TEKAKTILGSIRANO=@sirano"
            ' The numeric keys are sent as strings. A Nothing code is sent as an empty string.
            cmd.Parameters.AddWithValue("@modul", CStr(modul))
            cmd.Parameters.AddWithValue("@refno", CStr(refno))
            cmd.Parameters.AddWithValue("@kod", If(kod, ""))
            cmd.Parameters.AddWithValue("@sirano", CStr(sirano))
            Dim da As New SqlClient.SqlDataAdapter(cmd)
            Dim dt As New DataTable
            da.Fill(dt)
            ' Each call binds a new table, which replaces the earlier results. If nothing matches,
            ' the grid is left empty.
            Me.GridControl1.DataSource = dt
            If Con.State = ConnectionState.Open Then Con.Close()



        Catch ex As Exception
            ' On any failure the connection is closed before msg.Hata reports the error, and the
            ' grid keeps its previous data.
            If Con.State = ConnectionState.Open Then Con.Close()
            msg.Hata(ex)
        End Try
    End Sub
#End Region

End Class

' ObredexCommon: the maker's shared library, written from its callers in ZalmeRix (not a stand-in).
Imports System.Data.SqlClient

Namespace ObredexCommon.Obredex.Ekranlar

    ''' <summary>
    ''' Base of the pickers (house style of FrmListGorev): a grid over one query, run on
    ''' Islemler.Command's connection. In dialog mode a double-click or Tamam hands the chosen rows
    ''' to Sec and closes with OK.
    ''' </summary>
    Public Class FrmListe
        Inherits Form

        Protected ReadOnly Liste As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
            .AllowUserToDeleteRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .RowHeadersVisible = False,
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
        Private ReadOnly sorgu As SqlCommand
        Private ReadOnly formdialog As Boolean

        Protected Sub New(baslik As String, sql As String, formdialog As Boolean, cokluSecim As Boolean, ParamArray parametreler As SqlParameter())
            Me.formdialog = formdialog
            Text = baslik
            Size = New Size(600, 450)
            StartPosition = FormStartPosition.CenterParent
            Liste.MultiSelect = cokluSecim
            sorgu = New SqlCommand(sql, Islemler.Command.Connection)
            sorgu.Parameters.AddRange(parametreler)
            Dim alt As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .AutoSize = True}
            Dim iptal As New Button With {.Text = "Vazgeç", .DialogResult = DialogResult.Cancel}
            Dim tamam As New Button With {.Text = "Tamam", .Visible = formdialog}
            AddHandler tamam.Click, Sub() Secildi()
            AddHandler Liste.CellDoubleClick, Sub(s, e) If e.RowIndex >= 0 Then Secildi()
            alt.Controls.AddRange({iptal, tamam})
            Controls.Add(Liste)
            Controls.Add(alt)
            CancelButton = iptal
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            Try
                Liste.DataSource = Data.DataFill.Datatable(sorgu)
            Catch ex As Exception
                Call New Editors.Messages(Islemler.ApplicationName).Hata(ex)
            End Try
        End Sub

        Private Sub Secildi()
            If Not formdialog Then Return
            Dim satirlar = Liste.SelectedRows.Cast(Of DataGridViewRow).OrderBy(Function(r) r.Index).Select(Function(r) CType(r.DataBoundItem, DataRowView).Row).ToList()
            If satirlar.Count = 0 AndAlso Liste.CurrentRow IsNot Nothing Then satirlar.Add(CType(Liste.CurrentRow.DataBoundItem, DataRowView).Row)
            If satirlar.Count = 0 Then Return
            Sec(satirlar)
            DialogResult = DialogResult.OK
        End Sub

        ''' <summary>Fills the form's Result from the chosen rows.</summary>
        Protected Overridable Sub Sec(satirlar As List(Of DataRow))
        End Sub

        ''' <summary>The trimmed text of a column, "" for NULL.</summary>
        Protected Shared Function Deger(satir As DataRow, kolon As String) As String
            Return satir(kolon).ToString().Trim()
        End Function
    End Class

    ''' <summary>A read-only card: the columns of one row as labelled, read-only text boxes.</summary>
    Public Class FrmKart
        Inherits Form

        Private ReadOnly alanlar As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .AutoScroll = True}

        Public Sub New()
            Size = New Size(520, 420)
            StartPosition = FormStartPosition.CenterParent
            alanlar.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
            alanlar.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
            Controls.Add(alanlar)
        End Sub

        ''' <summary>Shows the first row of the query on Islemler.Command's connection (nothing when there is none).</summary>
        Protected Sub Yukle(baslik As String, sql As String, ParamArray parametreler As SqlParameter())
            Text = baslik
            Dim cmd As New SqlCommand(sql, Islemler.Command.Connection)
            cmd.Parameters.AddRange(parametreler)
            Dim dt = Data.DataFill.Datatable(cmd)
            alanlar.Controls.Clear()
            If dt.Rows.Count = 0 Then Return
            For Each c As DataColumn In dt.Columns
                alanlar.Controls.Add(New Label With {.Text = c.ColumnName, .AutoSize = True, .Anchor = AnchorStyles.Left})
                alanlar.Controls.Add(New TextBox With {.Text = dt.Rows(0)(c).ToString(), .ReadOnly = True, .Dock = DockStyle.Fill, .Name = c.ColumnName})
            Next
        End Sub
    End Class

End Namespace

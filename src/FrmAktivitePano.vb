Imports System.Data.SqlClient
Imports ObredexCommon.Obredex.Editors
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmAktivitePano
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any method of this class subscribe to the control's events with a Handles
    ''' clause, and assigning a different instance to the field moves those subscriptions to the new
    ''' instance, so the fields should only be replaced if that rewiring is intended.
    ''' </summary>
    Friend WithEvents GridColumn32 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents MemoEdit1 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents GridColumn33 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents MemoEdit2 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnlist As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txttar2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txttar As DevExpress.XtraEditors.DateEdit
    ''' <summary>
    ''' A repository item holds in-place editor settings rather than being a control itself, so one
    ''' instance can be assigned to several grid columns or bar items, and a change to it affects
    ''' every place that uses it.
    ''' </summary>
    Friend WithEvents secKulKod As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents BarHeaderItem1 As DevExpress.XtraBars.BarHeaderItem
    Friend WithEvents BarButtonItem17 As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Like secKulKod, this repository item is shared by whatever columns or bar items are given
    ''' it, so changing its settings changes all of them.
    ''' </summary>
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents btnAktivite As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GridColumn34 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SplitContainerCrm As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents UserAktiviteAciklama1 As UserAktiviteAciklama
    Friend WithEvents SplitContainerControl4 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents UserAktiviteAciklama2 As UserAktiviteAciklama
    Friend WithEvents UserAktiviteList1 As userAktiviteList
    Friend WithEvents UserAktiviteList2 As userAktiviteList
    Friend WithEvents SplitContainerControl5 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents SplitContainerControl6 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GridColumn35 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridColumn36 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn37 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn38 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn39 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn40 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn41 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn42 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn43 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' The identifier contains the dotless letter ı, which Visual Basic accepts as a Unicode
    ''' letter, so every reference must use that exact character, and a spelling with a plain i will
    ''' not resolve.
    ''' </summary>
    Friend WithEvents chkIlgılıGoster As DevExpress.XtraBars.BarCheckItem

    #Region "ALANLAR"
    ''' <summary>
    ''' Visual Basic initialises this field to False, and it keeps that value until code sets it.
    ''' Being Private, it is visible only inside this class, including its other partial
    ''' declarations.
    ''' </summary>
    Private Yukleniyor As Boolean
#End Region

End Class

Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGauges.Core.Model
Imports ObredexComponents
Imports ObredexCommon.Obredex.Editors
Imports ObredexCommon.Obredex.Yetki
Imports System.Xml.Serialization
Imports ObredexCommon.Obredex.Convert
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmAktivite
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Component Designer tarafından gerektirilir
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets Handles clauses in any part of this partial class bind to the
    ''' control, and reassigning the field moves those handlers from the old instance to the new
    ''' one.
    ''' </summary>
    Friend WithEvents chkfireli As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chktamam As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnac As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Unlike the TextEdit fields, this is a LookUpEdit, so its EditValue is picked from a bound
    ''' list rather than typed freely.
    ''' </summary>
    Friend WithEvents txtiptalnedeni As DevExpress.XtraEditors.LookUpEdit
    ''' <summary>
    ''' ButtonEdit pairs a text box with embedded buttons, whose clicks come through ButtonClick
    ''' rather than Click; the same holds for txtekleyen, txtguncellemetar and txtTeklifDurum.
    ''' </summary>
    Friend WithEvents txtguncelleyen As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtekleyen As DevExpress.XtraEditors.ButtonEdit
    ''' <summary>
    ''' A ToggleSwitch reports its state through IsOn, while chkfireli and chktamam are CheckEdits
    ''' read through Checked.
    ''' </summary>
    Friend WithEvents chkhatirlat As DevExpress.XtraEditors.ToggleSwitch
    Friend WithEvents txteskiaktivite As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtsirano As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtteklifrefno As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtguncellemetar As DevExpress.XtraEditors.ButtonEdit
    ''' <summary>
    ''' MemoEdit is the multi-line editor, which txtaktivitenot also uses.
    ''' </summary>
    Friend WithEvents txthatnot As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtaktivitenot As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtraTabControl2 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents UserDocument1 As ObredexComponents.userDocument
    ''' <summary>
    ''' DateEdit keeps its value in EditValue or DateTime, and EditValue can be Nothing when the
    ''' field is empty.
    ''' </summary>
    Friend WithEvents txthattar As DevExpress.XtraEditors.DateEdit
    ''' <summary>
    ''' A BarButtonItem is a bar or ribbon item, not a control, so it raises ItemClick and sits in
    ''' the ribbon rather than in the form's Controls tree.
    ''' </summary>
    Friend WithEvents btnKopyala As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents UserAktiviteAciklama1 As UserAktiviteAciklama
    Friend WithEvents txtaktivetar As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lblTeklifDurum As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTeklifDurum As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents SplitContainerTop As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GroupControlActivity As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' The TableLayoutPanel and FlowLayoutPanel fields from here down are WinForms layout
    ''' containers that size and place the DevExpress editors inside their cells.
    ''' </summary>
    Friend WithEvents TableLayoutActivity As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FlowLayoutStatus As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PanelControlRight As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TableLayoutRight As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutRoot As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents activityPage As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents recordInfoPage As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents activityScrollPanel As System.Windows.Forms.Panel
    Friend WithEvents activityFields As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents offerFields As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents descriptionHeader As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents reminderHeader As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents reminderDetails As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents activityRecordInfo As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents activityParticipants As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents descriptionCount As DevExpress.XtraEditors.LabelControl
    Friend WithEvents expandDescription As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents documentHint As DevExpress.XtraEditors.LabelControl
    Friend WithEvents commentHint As DevExpress.XtraEditors.LabelControl
    Friend WithEvents keyboardHelp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblActivityTeam As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblActivityPerson As DevExpress.XtraEditors.LabelControl

    ''' <summary>
    ''' A Dim at class level is Private, and this Integer reads 0 until something assigns it.
    ''' </summary>
    Dim teklifrefno As Integer
    ''' <summary>
    ''' These Booleans start as False and the Integers below start as 0, so any code that reads them
    ''' before setting them sees those defaults.
    ''' </summary>
    Private workspaceReady As Boolean
    Private updatingWorkspace As Boolean
    Private detailsInMainTabs As Boolean
    Private descriptionExpanded As Boolean
    Private reminderDesignHeight As Integer
    Private offerDesignHeight As Integer
    Private editorDesignMinimumHeight As Integer
    ''' <summary>
    ''' A String field starts as Nothing, not as an empty string, so comparisons and method calls
    ''' must allow for Nothing.
    ''' </summary>
    Private Kod As String
    ''' <summary>
    ''' Like teklifrefno, these Dim fields are Private; the Integer starts at 0 and the Boolean
    ''' starts as False.
    ''' </summary>
    Dim modul As Integer
    Dim lantek As Boolean
    ''' <summary>
    ''' Each activity's history and documents have their own Loaded and Loading pair, so one group
    ''' can be marked as loaded or in progress without changing the other.
    ''' </summary>
    Private activityHistoryLoaded As Boolean
    ''' <summary>
    ''' Both history flags start as False, so a new form counts as neither loaded nor loading.
    ''' </summary>
    Private activityHistoryLoading As Boolean
    ''' <summary>
    ''' This path is Nothing until it is assigned.
    ''' </summary>
    Private activityDocumentPath As String
    ''' <summary>
    ''' The document flags also start as False, so they are independent of the history pair from the
    ''' start.
    ''' </summary>
    Private activityDocumentsLoaded As Boolean
    Private activityDocumentsLoading As Boolean

End Class

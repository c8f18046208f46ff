Partial Class FrmAktivite
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ButtonsPanelControl_ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonsPanelControl_ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim EditorButtonImageOptions7 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim componentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAktivite))
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject21 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject22 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject24 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions6 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject25 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject26 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject27 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject28 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.txtcarunvan = New DevExpress.XtraEditors.LabelControl()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem10 = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem8 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem9 = New DevExpress.XtraBars.BarButtonItem()
        Me.txtkayitno = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKopyala = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secDurum = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.txtaktivitenot = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.txthatnot = New DevExpress.XtraEditors.MemoEdit()
        Me.txtguncellemetar = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtteklifrefno = New DevExpress.XtraEditors.TextEdit()
        Me.txtsirano = New DevExpress.XtraEditors.TextEdit()
        Me.txteskiaktivite = New DevExpress.XtraEditors.TextEdit()
        Me.chkhatirlat = New DevExpress.XtraEditors.ToggleSwitch()
        Me.txtekleyen = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtguncelleyen = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtiptalnedeni = New DevExpress.XtraEditors.LookUpEdit()
        Me.btnac = New DevExpress.XtraEditors.SimpleButton()
        Me.chktamam = New DevExpress.XtraEditors.CheckEdit()
        Me.chkfireli = New DevExpress.XtraEditors.CheckEdit()
        Me.chkfiresiz = New DevExpress.XtraEditors.CheckEdit()
        Me.txtAktiviteTipi = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.activityParticipants = New System.Windows.Forms.TableLayoutPanel()
        Me.lblActivityTeam = New DevExpress.XtraEditors.LabelControl()
        Me.txtEkip = New DevExpress.XtraEditors.LookUpEdit()
        Me.lblActivityPerson = New DevExpress.XtraEditors.LabelControl()
        Me.txtilgili = New DevExpress.XtraEditors.ButtonEdit()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.UserAktiviteAciklama1 = New ZalmeRix.UserAktiviteAciklama()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.commentHint = New DevExpress.XtraEditors.LabelControl()
        Me.recordInfoPage = New DevExpress.XtraTab.XtraTabPage()
        Me.activityRecordInfo = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.TableLayoutRoot = New System.Windows.Forms.TableLayoutPanel()
        Me.XtraTabControl2 = New DevExpress.XtraTab.XtraTabControl()
        Me.activityPage = New DevExpress.XtraTab.XtraTabPage()
        Me.SplitContainerTop = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GroupControlActivity = New DevExpress.XtraEditors.GroupControl()
        Me.activityScrollPanel = New System.Windows.Forms.Panel()
        Me.TableLayoutActivity = New System.Windows.Forms.TableLayoutPanel()
        Me.activityFields = New System.Windows.Forms.TableLayoutPanel()
        Me.txtaktivetar = New DevExpress.XtraEditors.DateEdit()
        Me.FlowLayoutStatus = New System.Windows.Forms.FlowLayoutPanel()
        Me.offerFields = New System.Windows.Forms.TableLayoutPanel()
        Me.lblTeklifDurum = New DevExpress.XtraEditors.LabelControl()
        Me.txtTeklifDurum = New DevExpress.XtraEditors.ButtonEdit()
        Me.descriptionHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.descriptionCount = New DevExpress.XtraEditors.LabelControl()
        Me.expandDescription = New DevExpress.XtraEditors.SimpleButton()
        Me.reminderHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.txthattar = New DevExpress.XtraEditors.DateEdit()
        Me.reminderDetails = New System.Windows.Forms.TableLayoutPanel()
        Me.keyboardHelp = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControlRight = New DevExpress.XtraEditors.GroupControl()
        Me.TableLayoutRight = New System.Windows.Forms.TableLayoutPanel()
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.UserDocument1 = New ObredexComponents.userDocument()
        Me.documentHint = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secDurum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtaktivitenot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txthatnot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtguncellemetar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtteklifrefno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtsirano.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txteskiaktivite.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkhatirlat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtekleyen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtguncelleyen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtiptalnedeni.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chktamam.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkfireli.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkfiresiz.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAktiviteTipi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.activityParticipants.SuspendLayout()
        CType(Me.txtEkip.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtilgili.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        Me.recordInfoPage.SuspendLayout()
        Me.activityRecordInfo.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.TableLayoutRoot.SuspendLayout()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl2.SuspendLayout()
        Me.activityPage.SuspendLayout()
        CType(Me.SplitContainerTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerTop.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerTop.Panel1.SuspendLayout()
        CType(Me.SplitContainerTop.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerTop.Panel2.SuspendLayout()
        Me.SplitContainerTop.SuspendLayout()
        CType(Me.GroupControlActivity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlActivity.SuspendLayout()
        Me.activityScrollPanel.SuspendLayout()
        Me.TableLayoutActivity.SuspendLayout()
        Me.activityFields.SuspendLayout()
        CType(Me.txtaktivetar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtaktivetar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutStatus.SuspendLayout()
        Me.offerFields.SuspendLayout()
        CType(Me.txtTeklifDurum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.descriptionHeader.SuspendLayout()
        Me.reminderHeader.SuspendLayout()
        CType(Me.txthattar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txthattar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.reminderDetails.SuspendLayout()
        CType(Me.PanelControlRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlRight.SuspendLayout()
        Me.TableLayoutRight.SuspendLayout()
        Me.XtraTabPage3.SuspendLayout()
        Me.XtraTabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'RepositoryItemLookUpEdit1
        '
        Me.RepositoryItemLookUpEdit1.AutoHeight = False
        Me.RepositoryItemLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
        Me.RepositoryItemLookUpEdit1.NullText = ""
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Delete), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        Me.RepositoryItemButtonEdit1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem4})
        Me.BarManager1.MaxItemId = 1
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1223, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 699)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1223, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 699)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1223, 0)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 699)
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "BarButtonItem4"
        Me.BarButtonItem4.Id = 0
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'txtcarunvan
        '
        Me.txtcarunvan.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtcarunvan.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.txtcarunvan.Appearance.Options.UseFont = True
        Me.txtcarunvan.Appearance.Options.UseForeColor = True
        Me.txtcarunvan.Appearance.Options.UseTextOptions = True
        Me.txtcarunvan.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtcarunvan.Appearance.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.txtcarunvan.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.txtcarunvan.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.txtcarunvan.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtcarunvan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtcarunvan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtcarunvan.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.txtcarunvan.ImageOptions.Alignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtcarunvan.LineLocation = DevExpress.XtraEditors.LineLocation.Bottom
        Me.txtcarunvan.Location = New System.Drawing.Point(4, 0)
        Me.txtcarunvan.Margin = New System.Windows.Forms.Padding(4, 0, 4, 4)
        Me.txtcarunvan.Name = "txtcarunvan"
        Me.txtcarunvan.Padding = New System.Windows.Forms.Padding(8, 0, 4, 0)
        Me.BarManager1.SetPopupContextMenu(Me.txtcarunvan, Me.PopupMenu1)
        Me.txtcarunvan.Size = New System.Drawing.Size(1195, 24)
        ToolTipTitleItem1.Text = "Kart Bilgisi İçin Çift Tıklayınız ..."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        Me.txtcarunvan.SuperTip = SuperToolTip1
        Me.txtcarunvan.TabIndex = 25
        Me.txtcarunvan.Text = "Obredex Tech"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.ItemLinks.Add(Me.BarButtonItem7)
        Me.PopupMenu1.ItemLinks.Add(Me.BarButtonItem10)
        Me.PopupMenu1.Name = "PopupMenu1"
        Me.PopupMenu1.Ribbon = Me.RibbonControl1
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "Değiştir"
        Me.BarButtonItem7.Id = 13
        Me.BarButtonItem7.Name = "BarButtonItem7"
        '
        'BarButtonItem10
        '
        Me.BarButtonItem10.Caption = "Kart Bilgileri"
        Me.BarButtonItem10.Id = 14
        Me.BarButtonItem10.Name = "BarButtonItem10"
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ColorScheme = DevExpress.XtraBars.Ribbon.RibbonControlColorScheme.Blue
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarButtonItem5, Me.BarButtonItem8, Me.BarButtonItem9, Me.txtkayitno, Me.BarButtonItem6, Me.BarButtonItem7, Me.BarButtonItem10, Me.btnKopyala})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 16
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.OptionsPageCategories.ShowCaptions = False
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1})
        Me.RibbonControl1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2019
        Me.RibbonControl1.ShowApplicationButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl1.ShowExpandCollapseButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl1.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Show
        Me.RibbonControl1.ShowToolbarCustomizeItem = False
        Me.RibbonControl1.Size = New System.Drawing.Size(1223, 73)
        Me.RibbonControl1.Toolbar.ShowCustomizeItem = False
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Kaydet"
        Me.BarButtonItem1.Id = 1
        Me.BarButtonItem1.ImageOptions.Image = CType(componentResourceManager.GetObject("BarButtonItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem1.ImageOptions.LargeImage = CType(componentResourceManager.GetObject("BarButtonItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem1.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F2)
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Yeni Aktivite"
        Me.BarButtonItem2.Id = 2
        Me.BarButtonItem2.ImageOptions.Image = CType(componentResourceManager.GetObject("BarButtonItem2.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem2.ImageOptions.LargeImage = CType(componentResourceManager.GetObject("BarButtonItem2.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Kapat"
        Me.BarButtonItem3.Id = 3
        Me.BarButtonItem3.ImageOptions.Image = CType(componentResourceManager.GetObject("BarButtonItem3.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem3.ImageOptions.LargeImage = CType(componentResourceManager.GetObject("BarButtonItem3.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem3.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Escape)
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "Dışa Ver"
        Me.BarButtonItem5.Id = 4
        Me.BarButtonItem5.ImageOptions.Image = CType(componentResourceManager.GetObject("BarButtonItem5.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem5.ImageOptions.LargeImage = CType(componentResourceManager.GetObject("BarButtonItem5.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'BarButtonItem8
        '
        Me.BarButtonItem8.Caption = "Tamamlandı"
        Me.BarButtonItem8.Id = 7
        Me.BarButtonItem8.ImageOptions.Image = CType(componentResourceManager.GetObject("BarButtonItem8.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem8.ImageOptions.LargeImage = CType(componentResourceManager.GetObject("BarButtonItem8.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem8.Name = "BarButtonItem8"
        '
        'BarButtonItem9
        '
        Me.BarButtonItem9.Caption = "Sil"
        Me.BarButtonItem9.Id = 8
        Me.BarButtonItem9.ImageOptions.Image = CType(componentResourceManager.GetObject("BarButtonItem9.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem9.ImageOptions.LargeImage = CType(componentResourceManager.GetObject("BarButtonItem9.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem9.Name = "BarButtonItem9"
        '
        'txtkayitno
        '
        Me.txtkayitno.Caption = "Kayıt No :"
        Me.txtkayitno.Id = 10
        Me.txtkayitno.ImageOptions.Image = CType(componentResourceManager.GetObject("txtkayitno.ImageOptions.Image"), System.Drawing.Image)
        Me.txtkayitno.ImageOptions.LargeImage = CType(componentResourceManager.GetObject("txtkayitno.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.txtkayitno.ItemAppearance.Normal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtkayitno.ItemAppearance.Normal.Options.UseBackColor = True
        Me.txtkayitno.Name = "txtkayitno"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "Kaydet && Yeni"
        Me.BarButtonItem6.Id = 12
        Me.BarButtonItem6.ImageOptions.Image = CType(componentResourceManager.GetObject("BarButtonItem6.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem6.ImageOptions.LargeImage = CType(componentResourceManager.GetObject("BarButtonItem6.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem6.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F2 Or System.Windows.Forms.Keys.Shift)
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'btnKopyala
        '
        Me.btnKopyala.Caption = "Kopyala"
        Me.btnKopyala.Id = 15
        Me.btnKopyala.ImageOptions.Image = CType(componentResourceManager.GetObject("btnKopyala.ImageOptions.Image"), System.Drawing.Image)
        Me.btnKopyala.Name = "btnKopyala"
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "RibbonPage1"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarButtonItem1, True)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarButtonItem6)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnKopyala)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarButtonItem2, True)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarButtonItem9, True)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarButtonItem8, True)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BarButtonItem3, True)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.txtkayitno, True)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "RibbonPageGroup1"
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.CaptionImageOptions.Image = CType(componentResourceManager.GetObject("GroupControl2.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl2.ContentImageAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.GroupControl2.Controls.Add(Me.GridControl2)
        ButtonsPanelControl_ButtonImageOptions1.Image = My.Resources.Resources.recurrence_16x16
        ButtonsPanelControl_ButtonImageOptions2.Image = My.Resources.Resources.exportfile_16x16
        Me.GroupControl2.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Yenile", True, ButtonsPanelControl_ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, 1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Dışa Ver", True, ButtonsPanelControl_ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, 0)})
        Me.GroupControl2.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.GroupStyle = DevExpress.Utils.GroupStyle.Title
        Me.GroupControl2.Images = componentResourceManager.GetObject("GroupControl2.Images")
        Me.GroupControl2.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(1158, 553)
        Me.GroupControl2.TabIndex = 1
        Me.GroupControl2.Text = "Aktiviteler"
        '
        'GridControl2
        '
        Me.GridControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl2.Location = New System.Drawing.Point(0, 24)
        Me.GridControl2.MainView = Me.GridView2
        Me.GridControl2.MenuManager = Me.BarManager1
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1, Me.RepositoryItemMemoEdit1, Me.secDurum})
        Me.GridControl2.Size = New System.Drawing.Size(1158, 529)
        Me.GridControl2.TabIndex = 0
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.Appearance.HeaderPanel.Font = New System.Drawing.Font("Calibri", 8.75!, System.Drawing.FontStyle.Bold)
        Me.GridView2.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.GridView2.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView2.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridView2.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridView2.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridView2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GridView2.ColumnPanelRowHeight = 29
        Me.GridView2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn12, Me.GridColumn3, Me.GridColumn1, Me.GridColumn2, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.GridColumn11})
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.GridControl = Me.GridControl2
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ColumnAutoWidth = False
        Me.GridView2.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridView2.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView2.OptionsView.RowAutoHeight = True
        Me.GridView2.OptionsView.ShowFooter = True
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Tamamlandı"
        Me.GridColumn12.FieldName = "TEKAKTTAMAM"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 9
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Durumu"
        Me.GridColumn3.ColumnEdit = Me.secDurum
        Me.GridColumn3.FieldName = "TEKAKTDURUMU"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 1
        Me.GridColumn3.Width = 107
        '
        'secDurum
        '
        Me.secDurum.AutoHeight = False
        Me.secDurum.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.secDurum.Name = "secDurum"
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Tarih"
        Me.GridColumn1.DisplayFormat.FormatString = "g"
        Me.GridColumn1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn1.FieldName = "TEKAKTTAR"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "TEKAKTTAR", "{0}")})
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 89
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Aktivite No"
        Me.GridColumn2.FieldName = "TEKAKTSIRANO"
        Me.GridColumn2.Name = "GridColumn2"
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Not"
        Me.GridColumn4.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.GridColumn4.FieldName = "TEKAKTNOT"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 2
        Me.GridColumn4.Width = 332
        '
        'RepositoryItemMemoEdit1
        '
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Hatırlat"
        Me.GridColumn5.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.GridColumn5.FieldName = "TEKAKTHATIRLAT"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 3
        Me.GridColumn5.Width = 53
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Hat.Tarihi"
        Me.GridColumn6.DisplayFormat.FormatString = "g"
        Me.GridColumn6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn6.FieldName = "TEKAKTHATTAR"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 4
        Me.GridColumn6.Width = 83
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Hat.Notu"
        Me.GridColumn7.FieldName = "TEKAKTHATNOT"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 5
        Me.GridColumn7.Width = 138
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Ekleyen"
        Me.GridColumn8.FieldName = "TEKAKTEKLEYEN"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 6
        Me.GridColumn8.Width = 163
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Güncelleyen"
        Me.GridColumn9.FieldName = "TEKAKTGUNCELLEYEN"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 7
        Me.GridColumn9.Width = 161
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Gün.Tarihi"
        Me.GridColumn11.DisplayFormat.FormatString = "g"
        Me.GridColumn11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn11.FieldName = "TEKAKTGUNCELLEMETAR"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 8
        Me.GridColumn11.Width = 118
        '
        'LabelControl2
        '
        Me.LabelControl2.AccessibleName = "Aktivite Tipi"
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Appearance.Options.UseForeColor = True
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl2.Location = New System.Drawing.Point(415, 2)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(403, 18)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Aktivite Tipi"
        '
        'LabelControl4
        '
        Me.LabelControl4.AccessibleName = "Hatırlatma zamanı"
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Appearance.Options.UseForeColor = True
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl4.Location = New System.Drawing.Point(176, 2)
        Me.LabelControl4.Margin = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(122, 34)
        Me.LabelControl4.TabIndex = 1
        Me.LabelControl4.Text = "Hatırlatma zamanı"
        '
        'LabelControl8
        '
        Me.LabelControl8.AccessibleName = "Ekleyen"
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl8.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Appearance.Options.UseForeColor = True
        Me.LabelControl8.Appearance.Options.UseTextOptions = True
        Me.LabelControl8.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl8.Location = New System.Drawing.Point(12, 10)
        Me.LabelControl8.Margin = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(285, 20)
        Me.LabelControl8.TabIndex = 0
        Me.LabelControl8.Text = "Ekleyen"
        '
        'LabelControl3
        '
        Me.LabelControl3.AccessibleName = "Açıklama"
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Appearance.Options.UseForeColor = True
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl3.Location = New System.Drawing.Point(4, 2)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(559, 28)
        Me.LabelControl3.TabIndex = 0
        Me.LabelControl3.Text = "Açıklama"
        '
        'LabelControl9
        '
        Me.LabelControl9.AccessibleName = "Güncelleyen"
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl9.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Appearance.Options.UseForeColor = True
        Me.LabelControl9.Appearance.Options.UseTextOptions = True
        Me.LabelControl9.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl9.Location = New System.Drawing.Point(12, 78)
        Me.LabelControl9.Margin = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(285, 20)
        Me.LabelControl9.TabIndex = 2
        Me.LabelControl9.Text = "Güncelleyen"
        '
        'LabelControl10
        '
        Me.LabelControl10.AccessibleName = "Güncelleme Zamanı"
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl10.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Appearance.Options.UseForeColor = True
        Me.LabelControl10.Appearance.Options.UseTextOptions = True
        Me.LabelControl10.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl10.Location = New System.Drawing.Point(12, 146)
        Me.LabelControl10.Margin = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(285, 20)
        Me.LabelControl10.TabIndex = 4
        Me.LabelControl10.Text = "Güncelleme Zamanı"
        '
        'txtaktivitenot
        '
        Me.txtaktivitenot.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtaktivitenot.Location = New System.Drawing.Point(4, 177)
        Me.txtaktivitenot.Margin = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.txtaktivitenot.Name = "txtaktivitenot"
        Me.txtaktivitenot.Properties.AccessibleName = "Aktivite açıklaması"
        Me.txtaktivitenot.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.txtaktivitenot.Properties.Appearance.Options.UseFont = True
        Me.txtaktivitenot.Properties.MaxLength = 3000
        Me.txtaktivitenot.Size = New System.Drawing.Size(814, 191)
        Me.txtaktivitenot.TabIndex = 4
        '
        'LabelControl6
        '
        Me.LabelControl6.AccessibleName = "Hatırlatma Notu"
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl6.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Appearance.Options.UseForeColor = True
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl6.Location = New System.Drawing.Point(4, 2)
        Me.LabelControl6.Margin = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(814, 18)
        Me.LabelControl6.TabIndex = 0
        Me.LabelControl6.Text = "Hatırlatma Notu"
        '
        'txthatnot
        '
        Me.txthatnot.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txthatnot.EditValue = ""
        Me.txthatnot.Enabled = False
        Me.txthatnot.Location = New System.Drawing.Point(4, 26)
        Me.txthatnot.Margin = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.txthatnot.Name = "txthatnot"
        Me.txthatnot.Properties.AccessibleName = "Hatırlatma Notu"
        Me.txthatnot.Size = New System.Drawing.Size(814, 58)
        Me.txthatnot.TabIndex = 1
        '
        'txtguncellemetar
        '
        Me.txtguncellemetar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtguncellemetar.EnterMoveNextControl = True
        Me.txtguncellemetar.Location = New System.Drawing.Point(12, 172)
        Me.txtguncellemetar.Margin = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.txtguncellemetar.Name = "txtguncellemetar"
        Me.txtguncellemetar.Properties.AccessibleName = "Güncelleme Zamanı"
        Me.txtguncellemetar.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.txtguncellemetar.Properties.Appearance.Options.UseBackColor = True
        Me.txtguncellemetar.Properties.AutoHeight = False
        EditorButtonImageOptions7.Image = CType(componentResourceManager.GetObject("EditorButtonImageOptions7.Image"), System.Drawing.Image)
        Me.txtguncellemetar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", 18, True, True, False, EditorButtonImageOptions7, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtguncellemetar.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtguncellemetar.Properties.MaskSettings.Set("mask", "00/00/0000 00:00:00")
        Me.txtguncellemetar.Properties.ReadOnly = True
        Me.txtguncellemetar.Size = New System.Drawing.Size(285, 50)
        Me.txtguncellemetar.TabIndex = 5
        '
        'LabelControl1
        '
        Me.LabelControl1.AccessibleName = "Aktivite tarihi / saati"
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl1.Location = New System.Drawing.Point(4, 2)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(403, 18)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Aktivite tarihi / saati"
        '
        'txtteklifrefno
        '
        Me.txtteklifrefno.Location = New System.Drawing.Point(513, 7)
        Me.txtteklifrefno.MenuManager = Me.BarManager1
        Me.txtteklifrefno.Name = "txtteklifrefno"
        Me.txtteklifrefno.Size = New System.Drawing.Size(46, 22)
        Me.txtteklifrefno.TabIndex = 18
        Me.txtteklifrefno.Visible = False
        '
        'txtsirano
        '
        Me.txtsirano.Location = New System.Drawing.Point(742, 44)
        Me.txtsirano.Name = "txtsirano"
        Me.txtsirano.Size = New System.Drawing.Size(100, 22)
        Me.txtsirano.TabIndex = 18
        Me.txtsirano.Visible = False
        '
        'txteskiaktivite
        '
        Me.txteskiaktivite.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txteskiaktivite.Location = New System.Drawing.Point(568, 18)
        Me.txteskiaktivite.Name = "txteskiaktivite"
        Me.txteskiaktivite.Size = New System.Drawing.Size(100, 22)
        Me.txteskiaktivite.TabIndex = 18
        Me.txteskiaktivite.Visible = False
        '
        'chkhatirlat
        '
        Me.chkhatirlat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkhatirlat.EnterMoveNextControl = True
        Me.chkhatirlat.Location = New System.Drawing.Point(4, 2)
        Me.chkhatirlat.Margin = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.chkhatirlat.MenuManager = Me.BarManager1
        Me.chkhatirlat.Name = "chkhatirlat"
        Me.chkhatirlat.Properties.AccessibleName = "Hatırlatma"
        Me.chkhatirlat.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.chkhatirlat.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.chkhatirlat.Properties.Appearance.Options.UseFont = True
        Me.chkhatirlat.Properties.Appearance.Options.UseForeColor = True
        Me.chkhatirlat.Properties.ContentAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkhatirlat.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkhatirlat.Properties.OffText = "Hatırlatma ekle"
        Me.chkhatirlat.Properties.OnText = "Hatırlatma açık"
        Me.chkhatirlat.Size = New System.Drawing.Size(164, 34)
        Me.chkhatirlat.TabIndex = 0
        '
        'txtekleyen
        '
        Me.txtekleyen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtekleyen.EnterMoveNextControl = True
        Me.txtekleyen.Location = New System.Drawing.Point(12, 36)
        Me.txtekleyen.Margin = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.txtekleyen.MenuManager = Me.BarManager1
        Me.txtekleyen.Name = "txtekleyen"
        Me.txtekleyen.Properties.AccessibleName = "Ekleyen"
        Me.txtekleyen.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.txtekleyen.Properties.Appearance.Options.UseBackColor = True
        Me.txtekleyen.Properties.AutoHeight = False
        Me.txtekleyen.Properties.ReadOnly = True
        Me.txtekleyen.Size = New System.Drawing.Size(285, 36)
        Me.txtekleyen.TabIndex = 1
        '
        'txtguncelleyen
        '
        Me.txtguncelleyen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtguncelleyen.EnterMoveNextControl = True
        Me.txtguncelleyen.Location = New System.Drawing.Point(12, 104)
        Me.txtguncelleyen.Margin = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.txtguncelleyen.Name = "txtguncelleyen"
        Me.txtguncelleyen.Properties.AccessibleName = "Güncelleyen"
        Me.txtguncelleyen.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.txtguncelleyen.Properties.Appearance.Options.UseBackColor = True
        Me.txtguncelleyen.Properties.AutoHeight = False
        Me.txtguncelleyen.Properties.ReadOnly = True
        Me.txtguncelleyen.Size = New System.Drawing.Size(285, 36)
        Me.txtguncelleyen.TabIndex = 3
        '
        'txtiptalnedeni
        '
        Me.txtiptalnedeni.Location = New System.Drawing.Point(333, 5)
        Me.txtiptalnedeni.Margin = New System.Windows.Forms.Padding(4, 5, 4, 4)
        Me.txtiptalnedeni.MenuManager = Me.BarManager1
        Me.txtiptalnedeni.Name = "txtiptalnedeni"
        Me.txtiptalnedeni.Properties.AccessibleName = "Kaybedilme nedeni"
        Me.txtiptalnedeni.Properties.AutoHeight = False
        Me.txtiptalnedeni.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtiptalnedeni.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("TEKIPTLNDID", "ID", 20, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Default, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.Default), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("TEKIPTLNDBASLIK", "Konu Seçiniz ....", 30, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Default, DevExpress.Data.ColumnSortOrder.Ascending, DevExpress.Utils.DefaultBoolean.[False])})
        Me.txtiptalnedeni.Properties.DropDownRows = 20
        Me.txtiptalnedeni.Properties.NullText = "Kaybedilme nedeni seçin"
        Me.txtiptalnedeni.Size = New System.Drawing.Size(240, 28)
        Me.txtiptalnedeni.TabIndex = 3
        Me.txtiptalnedeni.Visible = False
        '
        'btnac
        '
        Me.btnac.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnac.ImageOptions.Image = CType(componentResourceManager.GetObject("btnac.ImageOptions.Image"), System.Drawing.Image)
        Me.btnac.Location = New System.Drawing.Point(579, 4)
        Me.btnac.Margin = New System.Windows.Forms.Padding(2, 4, 4, 4)
        Me.btnac.Name = "btnac"
        Me.btnac.Size = New System.Drawing.Size(30, 28)
        Me.btnac.TabIndex = 23
        Me.btnac.Visible = False
        '
        'chktamam
        '
        Me.chktamam.Enabled = False
        Me.chktamam.EnterMoveNextControl = True
        Me.chktamam.Location = New System.Drawing.Point(4, 5)
        Me.chktamam.Margin = New System.Windows.Forms.Padding(4, 5, 4, 4)
        Me.chktamam.MenuManager = Me.BarManager1
        Me.chktamam.Name = "chktamam"
        Me.chktamam.Properties.Caption = "Tamamlandı"
        Me.chktamam.Size = New System.Drawing.Size(110, 20)
        Me.chktamam.TabIndex = 24
        '
        'chkfireli
        '
        Me.chkfireli.Location = New System.Drawing.Point(122, 5)
        Me.chkfireli.Margin = New System.Windows.Forms.Padding(4, 5, 4, 4)
        Me.chkfireli.MenuManager = Me.BarManager1
        Me.chkfireli.Name = "chkfireli"
        Me.chkfireli.Properties.Caption = "Fireli Tutar"
        Me.chkfireli.Size = New System.Drawing.Size(90, 20)
        Me.chkfireli.TabIndex = 26
        Me.chkfireli.Visible = False
        '
        'chkfiresiz
        '
        Me.chkfiresiz.Location = New System.Drawing.Point(220, 5)
        Me.chkfiresiz.Margin = New System.Windows.Forms.Padding(4, 5, 4, 4)
        Me.chkfiresiz.Name = "chkfiresiz"
        Me.chkfiresiz.Properties.Caption = "Firesiz Tutar"
        Me.chkfiresiz.Size = New System.Drawing.Size(105, 20)
        Me.chkfiresiz.TabIndex = 26
        Me.chkfiresiz.Visible = False
        '
        'txtAktiviteTipi
        '
        Me.txtAktiviteTipi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAktiviteTipi.EnterMoveNextControl = True
        Me.txtAktiviteTipi.Location = New System.Drawing.Point(415, 26)
        Me.txtAktiviteTipi.Margin = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.txtAktiviteTipi.MenuManager = Me.BarManager1
        Me.txtAktiviteTipi.Name = "txtAktiviteTipi"
        Me.txtAktiviteTipi.Properties.AccessibleName = "Aktivite Tipi"
        Me.txtAktiviteTipi.Properties.AutoHeight = False
        Me.txtAktiviteTipi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtAktiviteTipi.Size = New System.Drawing.Size(403, 36)
        Me.txtAktiviteTipi.TabIndex = 3
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.AppearancePage.Header.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.XtraTabControl1.AppearancePage.Header.Options.UseFont = True
        Me.XtraTabControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl1.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.HeaderAutoFill = DevExpress.Utils.DefaultBoolean.[False]
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.ShowHeaderFocus = DevExpress.Utils.DefaultBoolean.[True]
        Me.XtraTabControl1.ShowTabHeader = DevExpress.Utils.DefaultBoolean.[True]
        Me.XtraTabControl1.Size = New System.Drawing.Size(311, 532)
        Me.XtraTabControl1.TabIndex = 27
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.recordInfoPage})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.GroupControl3)
        Me.XtraTabPage1.ImageOptions.Image = My.Resources.Resources.usergroup_16x16
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.ShowCloseButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.XtraTabPage1.Size = New System.Drawing.Size(304, 507)
        Me.XtraTabPage1.Text = "İlgililer"
        '
        'GroupControl3
        '
        Me.GroupControl3.CaptionImageOptions.Image = CType(componentResourceManager.GetObject("GroupControl3.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl3.Controls.Add(Me.GridControl1)
        Me.GroupControl3.Controls.Add(Me.PanelControl1)
        Me.GroupControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl3.GroupStyle = DevExpress.Utils.GroupStyle.Title
        Me.GroupControl3.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(304, 507)
        Me.GroupControl3.TabIndex = 0
        Me.GroupControl3.Text = "İlgili Kişi/Kişiler"
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 152)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.MenuManager = Me.BarManager1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(304, 355)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GridView1.ColumnPanelRowHeight = 25
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn10, Me.GridColumn13})
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowSort = False
        Me.GridView1.OptionsDetail.EnableDetailToolTip = True
        Me.GridView1.OptionsMenu.EnableColumnMenu = False
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView1.OptionsView.ShowColumnHeaders = False
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        Me.GridView1.OptionsView.ShowPreviewRowLines = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsView.ShowVerticalLines = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.PaintStyleName = "Skin"
        Me.GridView1.RowHeight = 30
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "İlgili Kişi"
        Me.GridColumn10.ColumnEdit = Me.RepositoryItemLookUpEdit1
        Me.GridColumn10.FieldName = "TEKAKTILGSATKOD"
        Me.GridColumn10.ImageOptions.Image = CType(componentResourceManager.GetObject("GridColumn10.ImageOptions.Image"), System.Drawing.Image)
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.AllowEdit = False
        Me.GridColumn10.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "TEKAKTILGSATKOD", "{0:n0} İlgili")})
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 0
        Me.GridColumn10.Width = 305
        '
        'GridColumn13
        '
        Me.GridColumn13.ColumnEdit = Me.RepositoryItemButtonEdit1
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 1
        Me.GridColumn13.Width = 35
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.activityParticipants)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 24)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Padding = New System.Windows.Forms.Padding(2)
        Me.PanelControl1.Size = New System.Drawing.Size(304, 128)
        Me.PanelControl1.TabIndex = 0
        '
        'activityParticipants
        '
        Me.activityParticipants.BackColor = System.Drawing.Color.White
        Me.activityParticipants.ColumnCount = 1
        Me.activityParticipants.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.activityParticipants.Controls.Add(Me.lblActivityTeam, 0, 0)
        Me.activityParticipants.Controls.Add(Me.txtEkip, 0, 1)
        Me.activityParticipants.Controls.Add(Me.lblActivityPerson, 0, 2)
        Me.activityParticipants.Controls.Add(Me.txtilgili, 0, 3)
        Me.activityParticipants.Dock = System.Windows.Forms.DockStyle.Fill
        Me.activityParticipants.Location = New System.Drawing.Point(2, 2)
        Me.activityParticipants.Margin = New System.Windows.Forms.Padding(0)
        Me.activityParticipants.Name = "activityParticipants"
        Me.activityParticipants.RowCount = 4
        Me.activityParticipants.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.activityParticipants.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.activityParticipants.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.activityParticipants.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.activityParticipants.Size = New System.Drawing.Size(300, 124)
        Me.activityParticipants.TabIndex = 0
        '
        'lblActivityTeam
        '
        Me.lblActivityTeam.AccessibleName = "Ekip"
        Me.lblActivityTeam.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblActivityTeam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblActivityTeam.Location = New System.Drawing.Point(4, 2)
        Me.lblActivityTeam.Margin = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.lblActivityTeam.Name = "lblActivityTeam"
        Me.lblActivityTeam.Size = New System.Drawing.Size(292, 18)
        Me.lblActivityTeam.TabIndex = 0
        Me.lblActivityTeam.Text = "Ekip"
        '
        'txtEkip
        '
        Me.txtEkip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEkip.Location = New System.Drawing.Point(4, 26)
        Me.txtEkip.Margin = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.txtEkip.MenuManager = Me.BarManager1
        Me.txtEkip.Name = "txtEkip"
        Me.txtEkip.Properties.AccessibleName = "İlgili ekip"
        Me.txtEkip.Properties.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.txtEkip.Properties.Appearance.Options.UseBorderColor = True
        Me.txtEkip.Properties.AutoHeight = False
        Me.txtEkip.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtEkip.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Separator), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.txtEkip.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("EKIPFISID", "Name1", 20, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Default, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.Default), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("EKIPACIKLAMA", "Lütfen Seçim Yapınız ...", 20, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Default, DevExpress.Data.ColumnSortOrder.Ascending, DevExpress.Utils.DefaultBoolean.Default)})
        Me.txtEkip.Properties.NullText = ""
        Me.txtEkip.Properties.NullValuePrompt = "Lütfen İlgili Ekip Seçiniz ..."
        Me.txtEkip.Size = New System.Drawing.Size(292, 30)
        Me.txtEkip.TabIndex = 1
        '
        'lblActivityPerson
        '
        Me.lblActivityPerson.AccessibleName = "İlgili kişi"
        Me.lblActivityPerson.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblActivityPerson.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblActivityPerson.Location = New System.Drawing.Point(4, 62)
        Me.lblActivityPerson.Margin = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.lblActivityPerson.Name = "lblActivityPerson"
        Me.lblActivityPerson.Size = New System.Drawing.Size(292, 18)
        Me.lblActivityPerson.TabIndex = 2
        Me.lblActivityPerson.Text = "İlgili kişi"
        '
        'txtilgili
        '
        Me.txtilgili.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtilgili.Location = New System.Drawing.Point(4, 86)
        Me.txtilgili.Margin = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.txtilgili.Name = "txtilgili"
        Me.txtilgili.Properties.AccessibleName = "İlgili kişi"
        Me.txtilgili.Properties.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.txtilgili.Properties.Appearance.Options.UseBorderColor = True
        Me.txtilgili.Properties.AutoHeight = False
        Me.txtilgili.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtilgili.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Search), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Separator), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, False, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default),
                    New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Separator), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus, "", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Return), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtilgili.Properties.NullValuePrompt = "Lütfen İlgili Seçiniz ..."
        Me.txtilgili.Size = New System.Drawing.Size(292, 34)
        Me.txtilgili.TabIndex = 3
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.UserAktiviteAciklama1)
        Me.XtraTabPage2.Controls.Add(Me.SimpleButton1)
        Me.XtraTabPage2.Controls.Add(Me.commentHint)
        Me.XtraTabPage2.ImageOptions.Image = My.Resources.Resources.pielabelstooltips_16x162
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(304, 507)
        Me.XtraTabPage2.Text = "Yorumlar"
        '
        'UserAktiviteAciklama1
        '
        Me.UserAktiviteAciklama1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserAktiviteAciklama1.Location = New System.Drawing.Point(0, 61)
        Me.UserAktiviteAciklama1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UserAktiviteAciklama1.Name = "UserAktiviteAciklama1"
        Me.UserAktiviteAciklama1.Size = New System.Drawing.Size(304, 446)
        Me.UserAktiviteAciklama1.TabIndex = 2
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Dock = System.Windows.Forms.DockStyle.Top
        Me.SimpleButton1.Enabled = False
        Me.SimpleButton1.Location = New System.Drawing.Point(0, 29)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(304, 32)
        Me.SimpleButton1.TabIndex = 1
        Me.SimpleButton1.Text = "Yorum Yap"
        '
        'commentHint
        '
        Me.commentHint.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.commentHint.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.commentHint.Appearance.Options.UseBackColor = True
        Me.commentHint.Appearance.Options.UseForeColor = True
        Me.commentHint.Appearance.Options.UseTextOptions = True
        Me.commentHint.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.commentHint.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.commentHint.Dock = System.Windows.Forms.DockStyle.Top
        Me.commentHint.Location = New System.Drawing.Point(0, 0)
        Me.commentHint.Name = "commentHint"
        Me.commentHint.Padding = New System.Windows.Forms.Padding(8)
        Me.commentHint.Size = New System.Drawing.Size(304, 29)
        Me.commentHint.TabIndex = 3
        Me.commentHint.Text = "Yorum eklemek için önce aktiviteyi kaydedin."
        '
        'recordInfoPage
        '
        Me.recordInfoPage.AutoScroll = True
        Me.recordInfoPage.Controls.Add(Me.activityRecordInfo)
        Me.recordInfoPage.ImageOptions.Image = CType(componentResourceManager.GetObject("recordInfoPage.ImageOptions.Image"), System.Drawing.Image)
        Me.recordInfoPage.Name = "recordInfoPage"
        Me.recordInfoPage.Size = New System.Drawing.Size(309, 506)
        Me.recordInfoPage.Text = "Kayıt bilgileri"
        '
        'activityRecordInfo
        '
        Me.activityRecordInfo.BackColor = System.Drawing.Color.White
        Me.activityRecordInfo.ColumnCount = 1
        Me.activityRecordInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.activityRecordInfo.Controls.Add(Me.LabelControl8, 0, 0)
        Me.activityRecordInfo.Controls.Add(Me.txtekleyen, 0, 1)
        Me.activityRecordInfo.Controls.Add(Me.LabelControl9, 0, 2)
        Me.activityRecordInfo.Controls.Add(Me.txtguncelleyen, 0, 3)
        Me.activityRecordInfo.Controls.Add(Me.LabelControl10, 0, 4)
        Me.activityRecordInfo.Controls.Add(Me.txtguncellemetar, 0, 5)
        Me.activityRecordInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.activityRecordInfo.Location = New System.Drawing.Point(0, 0)
        Me.activityRecordInfo.Margin = New System.Windows.Forms.Padding(0)
        Me.activityRecordInfo.Name = "activityRecordInfo"
        Me.activityRecordInfo.Padding = New System.Windows.Forms.Padding(8)
        Me.activityRecordInfo.RowCount = 6
        Me.activityRecordInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.activityRecordInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.activityRecordInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.activityRecordInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.activityRecordInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.activityRecordInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.activityRecordInfo.Size = New System.Drawing.Size(309, 234)
        Me.activityRecordInfo.TabIndex = 0
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.GroupControl1.Appearance.Options.UseBackColor = True
        Me.GroupControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControl1.Controls.Add(Me.TableLayoutRoot)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 73)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Padding = New System.Windows.Forms.Padding(10)
        Me.GroupControl1.ShowCaption = False
        Me.GroupControl1.Size = New System.Drawing.Size(1223, 626)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "GroupControl1"
        '
        'TableLayoutRoot
        '
        Me.TableLayoutRoot.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.TableLayoutRoot.ColumnCount = 1
        Me.TableLayoutRoot.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutRoot.Controls.Add(Me.XtraTabControl2, 0, 1)
        Me.TableLayoutRoot.Controls.Add(Me.txtcarunvan, 0, 0)
        Me.TableLayoutRoot.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutRoot.Location = New System.Drawing.Point(10, 10)
        Me.TableLayoutRoot.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutRoot.Name = "TableLayoutRoot"
        Me.TableLayoutRoot.RowCount = 2
        Me.TableLayoutRoot.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutRoot.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutRoot.Size = New System.Drawing.Size(1203, 606)
        Me.TableLayoutRoot.TabIndex = 0
        '
        'XtraTabControl2
        '
        Me.XtraTabControl2.AppearancePage.Header.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.XtraTabControl2.AppearancePage.Header.Options.UseFont = True
        Me.XtraTabControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl2.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl2.HeaderAutoFill = DevExpress.Utils.DefaultBoolean.[False]
        Me.XtraTabControl2.Location = New System.Drawing.Point(0, 28)
        Me.XtraTabControl2.Margin = New System.Windows.Forms.Padding(0)
        Me.XtraTabControl2.Name = "XtraTabControl2"
        Me.XtraTabControl2.SelectedTabPage = Me.activityPage
        Me.XtraTabControl2.ShowHeaderFocus = DevExpress.Utils.DefaultBoolean.[True]
        Me.XtraTabControl2.ShowTabHeader = DevExpress.Utils.DefaultBoolean.[True]
        Me.XtraTabControl2.Size = New System.Drawing.Size(1203, 578)
        Me.XtraTabControl2.TabIndex = 1
        Me.XtraTabControl2.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.activityPage, Me.XtraTabPage3, Me.XtraTabPage4})
        '
        'activityPage
        '
        Me.activityPage.Controls.Add(Me.SplitContainerTop)
        Me.activityPage.ImageOptions.Image = CType(componentResourceManager.GetObject("activityPage.ImageOptions.Image"), System.Drawing.Image)
        Me.activityPage.Name = "activityPage"
        Me.activityPage.Size = New System.Drawing.Size(1201, 552)
        Me.activityPage.Text = "Aktivite"
        '
        'SplitContainerTop
        '
        Me.SplitContainerTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerTop.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitContainerTop.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerTop.Name = "SplitContainerTop"
        '
        'SplitContainerTop.Panel1
        '
        Me.SplitContainerTop.Panel1.Controls.Add(Me.GroupControlActivity)
        Me.SplitContainerTop.Panel1.MinSize = 560
        Me.SplitContainerTop.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 4, 0)
        Me.SplitContainerTop.Panel1.Text = "Aktivite Bilgileri"
        '
        'SplitContainerTop.Panel2
        '
        Me.SplitContainerTop.Panel2.Controls.Add(Me.PanelControlRight)
        Me.SplitContainerTop.Panel2.MinSize = 300
        Me.SplitContainerTop.Panel2.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.SplitContainerTop.Panel2.Text = "İlgililer ve Yorumlar"
        Me.SplitContainerTop.Size = New System.Drawing.Size(1201, 552)
        Me.SplitContainerTop.SplitterPosition = 335
        Me.SplitContainerTop.TabIndex = 0
        '
        'GroupControlActivity
        '
        Me.GroupControlActivity.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControlActivity.Appearance.Options.UseBackColor = True
        Me.GroupControlActivity.AppearanceCaption.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControlActivity.AppearanceCaption.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.GroupControlActivity.AppearanceCaption.Options.UseFont = True
        Me.GroupControlActivity.AppearanceCaption.Options.UseForeColor = True
        Me.GroupControlActivity.Controls.Add(Me.activityScrollPanel)
        Me.GroupControlActivity.Controls.Add(Me.txtteklifrefno)
        Me.GroupControlActivity.Controls.Add(Me.txtsirano)
        Me.GroupControlActivity.Controls.Add(Me.txteskiaktivite)
        Me.GroupControlActivity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControlActivity.GroupStyle = DevExpress.Utils.GroupStyle.Title
        Me.GroupControlActivity.Location = New System.Drawing.Point(0, 0)
        Me.GroupControlActivity.Name = "GroupControlActivity"
        Me.GroupControlActivity.Padding = New System.Windows.Forms.Padding(12)
        Me.GroupControlActivity.ShowCaption = False
        Me.GroupControlActivity.Size = New System.Drawing.Size(850, 552)
        Me.GroupControlActivity.TabIndex = 0
        Me.GroupControlActivity.Text = "Aktivite Bilgileri"
        '
        'activityScrollPanel
        '
        Me.activityScrollPanel.AutoScroll = True
        Me.activityScrollPanel.AutoScrollMinSize = New System.Drawing.Size(0, 486)
        Me.activityScrollPanel.Controls.Add(Me.TableLayoutActivity)
        Me.activityScrollPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.activityScrollPanel.Location = New System.Drawing.Point(14, 14)
        Me.activityScrollPanel.Name = "activityScrollPanel"
        Me.activityScrollPanel.Size = New System.Drawing.Size(822, 524)
        Me.activityScrollPanel.TabIndex = 0
        '
        'TableLayoutActivity
        '
        Me.TableLayoutActivity.BackColor = System.Drawing.Color.White
        Me.TableLayoutActivity.ColumnCount = 1
        Me.TableLayoutActivity.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutActivity.Controls.Add(Me.activityFields, 0, 0)
        Me.TableLayoutActivity.Controls.Add(Me.FlowLayoutStatus, 0, 1)
        Me.TableLayoutActivity.Controls.Add(Me.offerFields, 0, 2)
        Me.TableLayoutActivity.Controls.Add(Me.descriptionHeader, 0, 3)
        Me.TableLayoutActivity.Controls.Add(Me.txtaktivitenot, 0, 4)
        Me.TableLayoutActivity.Controls.Add(Me.reminderHeader, 0, 5)
        Me.TableLayoutActivity.Controls.Add(Me.reminderDetails, 0, 6)
        Me.TableLayoutActivity.Controls.Add(Me.keyboardHelp, 0, 7)
        Me.TableLayoutActivity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutActivity.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutActivity.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutActivity.MinimumSize = New System.Drawing.Size(0, 486)
        Me.TableLayoutActivity.Name = "TableLayoutActivity"
        Me.TableLayoutActivity.RowCount = 8
        Me.TableLayoutActivity.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 66.0!))
        Me.TableLayoutActivity.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutActivity.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.TableLayoutActivity.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutActivity.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutActivity.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutActivity.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.TableLayoutActivity.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutActivity.Size = New System.Drawing.Size(822, 524)
        Me.TableLayoutActivity.TabIndex = 0
        '
        'activityFields
        '
        Me.activityFields.BackColor = System.Drawing.Color.White
        Me.activityFields.ColumnCount = 2
        Me.activityFields.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.activityFields.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.activityFields.Controls.Add(Me.LabelControl1, 0, 0)
        Me.activityFields.Controls.Add(Me.LabelControl2, 1, 0)
        Me.activityFields.Controls.Add(Me.txtaktivetar, 0, 1)
        Me.activityFields.Controls.Add(Me.txtAktiviteTipi, 1, 1)
        Me.activityFields.Dock = System.Windows.Forms.DockStyle.Fill
        Me.activityFields.Location = New System.Drawing.Point(0, 0)
        Me.activityFields.Margin = New System.Windows.Forms.Padding(0)
        Me.activityFields.Name = "activityFields"
        Me.activityFields.RowCount = 2
        Me.activityFields.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.activityFields.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.activityFields.Size = New System.Drawing.Size(822, 66)
        Me.activityFields.TabIndex = 0
        '
        'txtaktivetar
        '
        Me.txtaktivetar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtaktivetar.EditValue = Nothing
        Me.txtaktivetar.Location = New System.Drawing.Point(4, 26)
        Me.txtaktivetar.Margin = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.txtaktivetar.Name = "txtaktivetar"
        Me.txtaktivetar.Properties.AccessibleName = "Aktivite tarihi / saati"
        Me.txtaktivetar.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.txtaktivetar.Properties.Appearance.Options.UseBackColor = True
        Me.txtaktivetar.Properties.AutoHeight = False
        EditorButtonImageOptions2.Image = CType(componentResourceManager.GetObject("EditorButtonImageOptions2.Image"), System.Drawing.Image)
        Me.txtaktivetar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtaktivetar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtaktivetar.Properties.DisplayFormat.FormatString = ""
        Me.txtaktivetar.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtaktivetar.Properties.EditFormat.FormatString = ""
        Me.txtaktivetar.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtaktivetar.Properties.MaskSettings.Set("mask", "g")
        Me.txtaktivetar.Properties.ReadOnly = True
        Me.txtaktivetar.Properties.UseMaskAsDisplayFormat = True
        Me.txtaktivetar.Size = New System.Drawing.Size(403, 36)
        Me.txtaktivetar.TabIndex = 1
        '
        'FlowLayoutStatus
        '
        Me.FlowLayoutStatus.AutoSize = True
        Me.FlowLayoutStatus.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutStatus.BackColor = System.Drawing.Color.White
        Me.FlowLayoutStatus.Controls.Add(Me.chktamam)
        Me.FlowLayoutStatus.Controls.Add(Me.chkfireli)
        Me.FlowLayoutStatus.Controls.Add(Me.chkfiresiz)
        Me.FlowLayoutStatus.Controls.Add(Me.txtiptalnedeni)
        Me.FlowLayoutStatus.Controls.Add(Me.btnac)
        Me.FlowLayoutStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutStatus.Location = New System.Drawing.Point(0, 66)
        Me.FlowLayoutStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutStatus.Name = "FlowLayoutStatus"
        Me.FlowLayoutStatus.Size = New System.Drawing.Size(822, 37)
        Me.FlowLayoutStatus.TabIndex = 1
        '
        'offerFields
        '
        Me.offerFields.BackColor = System.Drawing.Color.White
        Me.offerFields.ColumnCount = 2
        Me.offerFields.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.offerFields.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.offerFields.Controls.Add(Me.lblTeklifDurum, 0, 0)
        Me.offerFields.Controls.Add(Me.txtTeklifDurum, 1, 0)
        Me.offerFields.Dock = System.Windows.Forms.DockStyle.Fill
        Me.offerFields.Location = New System.Drawing.Point(0, 103)
        Me.offerFields.Margin = New System.Windows.Forms.Padding(0)
        Me.offerFields.Name = "offerFields"
        Me.offerFields.RowCount = 1
        Me.offerFields.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.offerFields.Size = New System.Drawing.Size(822, 38)
        Me.offerFields.TabIndex = 2
        '
        'lblTeklifDurum
        '
        Me.lblTeklifDurum.AccessibleName = "Teklif Durumu"
        Me.lblTeklifDurum.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTeklifDurum.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblTeklifDurum.Appearance.Options.UseFont = True
        Me.lblTeklifDurum.Appearance.Options.UseForeColor = True
        Me.lblTeklifDurum.Appearance.Options.UseTextOptions = True
        Me.lblTeklifDurum.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lblTeklifDurum.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblTeklifDurum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTeklifDurum.Location = New System.Drawing.Point(4, 2)
        Me.lblTeklifDurum.Margin = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.lblTeklifDurum.Name = "lblTeklifDurum"
        Me.lblTeklifDurum.Size = New System.Drawing.Size(112, 32)
        Me.lblTeklifDurum.TabIndex = 0
        Me.lblTeklifDurum.Text = "Teklif Durumu"
        '
        'txtTeklifDurum
        '
        Me.txtTeklifDurum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTeklifDurum.EnterMoveNextControl = True
        Me.txtTeklifDurum.Location = New System.Drawing.Point(124, 2)
        Me.txtTeklifDurum.Margin = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.txtTeklifDurum.Name = "txtTeklifDurum"
        Me.txtTeklifDurum.Properties.AccessibleName = "Teklif Durumu"
        Me.txtTeklifDurum.Properties.AutoHeight = False
        Me.txtTeklifDurum.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Search, "", -1, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Return Or System.Windows.Forms.Keys.Alt), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtTeklifDurum.Properties.MaxLength = 40
        Me.txtTeklifDurum.Size = New System.Drawing.Size(694, 32)
        Me.txtTeklifDurum.TabIndex = 1
        '
        'descriptionHeader
        '
        Me.descriptionHeader.BackColor = System.Drawing.Color.White
        Me.descriptionHeader.ColumnCount = 3
        Me.descriptionHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.descriptionHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 115.0!))
        Me.descriptionHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.descriptionHeader.Controls.Add(Me.LabelControl3, 0, 0)
        Me.descriptionHeader.Controls.Add(Me.descriptionCount, 1, 0)
        Me.descriptionHeader.Controls.Add(Me.expandDescription, 2, 0)
        Me.descriptionHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.descriptionHeader.Location = New System.Drawing.Point(0, 141)
        Me.descriptionHeader.Margin = New System.Windows.Forms.Padding(0)
        Me.descriptionHeader.Name = "descriptionHeader"
        Me.descriptionHeader.RowCount = 1
        Me.descriptionHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.descriptionHeader.Size = New System.Drawing.Size(822, 34)
        Me.descriptionHeader.TabIndex = 3
        '
        'descriptionCount
        '
        Me.descriptionCount.AccessibleName = "0 / 3.000"
        Me.descriptionCount.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.descriptionCount.Appearance.Options.UseForeColor = True
        Me.descriptionCount.Appearance.Options.UseTextOptions = True
        Me.descriptionCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.descriptionCount.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.descriptionCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.descriptionCount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.descriptionCount.Location = New System.Drawing.Point(571, 2)
        Me.descriptionCount.Margin = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.descriptionCount.Name = "descriptionCount"
        Me.descriptionCount.Size = New System.Drawing.Size(107, 28)
        Me.descriptionCount.TabIndex = 1
        Me.descriptionCount.Text = "0 / 3.000"
        Me.descriptionCount.ToolTip = "Açıklama karakter sayısı / sınırı"
        '
        'expandDescription
        '
        Me.expandDescription.AccessibleName = "Yazı alanını genişlet"
        Me.expandDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.expandDescription.Location = New System.Drawing.Point(686, 2)
        Me.expandDescription.Margin = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.expandDescription.Name = "expandDescription"
        Me.expandDescription.Size = New System.Drawing.Size(132, 28)
        Me.expandDescription.TabIndex = 2
        Me.expandDescription.Text = "Yazı alanını genişlet"
        '
        'reminderHeader
        '
        Me.reminderHeader.BackColor = System.Drawing.Color.White
        Me.reminderHeader.ColumnCount = 3
        Me.reminderHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 172.0!))
        Me.reminderHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.reminderHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.reminderHeader.Controls.Add(Me.chkhatirlat, 0, 0)
        Me.reminderHeader.Controls.Add(Me.LabelControl4, 1, 0)
        Me.reminderHeader.Controls.Add(Me.txthattar, 2, 0)
        Me.reminderHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.reminderHeader.Location = New System.Drawing.Point(0, 372)
        Me.reminderHeader.Margin = New System.Windows.Forms.Padding(0)
        Me.reminderHeader.Name = "reminderHeader"
        Me.reminderHeader.RowCount = 1
        Me.reminderHeader.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.reminderHeader.Size = New System.Drawing.Size(822, 40)
        Me.reminderHeader.TabIndex = 5
        '
        'txthattar
        '
        Me.txthattar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txthattar.EditValue = Nothing
        Me.txthattar.Enabled = False
        Me.txthattar.Location = New System.Drawing.Point(306, 2)
        Me.txthattar.Margin = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.txthattar.Name = "txthattar"
        Me.txthattar.Properties.AccessibleName = "Hatırlatma zamanı"
        Me.txthattar.Properties.AutoHeight = False
        EditorButtonImageOptions6.Image = My.Resources.Resources.adateoccurring_16x16
        Me.txthattar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txthattar.Properties.CalendarTimeEditing = DevExpress.Utils.DefaultBoolean.[True]
        Me.txthattar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txthattar.Properties.DisplayFormat.FormatString = ""
        Me.txthattar.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txthattar.Properties.EditFormat.FormatString = ""
        Me.txthattar.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txthattar.Properties.MaskSettings.Set("mask", "g")
        Me.txthattar.Properties.UseMaskAsDisplayFormat = True
        Me.txthattar.Size = New System.Drawing.Size(512, 34)
        Me.txthattar.TabIndex = 2
        '
        'reminderDetails
        '
        Me.reminderDetails.BackColor = System.Drawing.Color.White
        Me.reminderDetails.ColumnCount = 1
        Me.reminderDetails.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.reminderDetails.Controls.Add(Me.LabelControl6, 0, 0)
        Me.reminderDetails.Controls.Add(Me.txthatnot, 0, 1)
        Me.reminderDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.reminderDetails.Location = New System.Drawing.Point(0, 412)
        Me.reminderDetails.Margin = New System.Windows.Forms.Padding(0)
        Me.reminderDetails.Name = "reminderDetails"
        Me.reminderDetails.RowCount = 2
        Me.reminderDetails.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.reminderDetails.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.reminderDetails.Size = New System.Drawing.Size(822, 88)
        Me.reminderDetails.TabIndex = 6
        '
        'keyboardHelp
        '
        Me.keyboardHelp.AccessibleName = "F2  Kaydet     ·     Shift+F2  Kaydet ve yeni     ·     Enter  Yeni satır"
        Me.keyboardHelp.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.keyboardHelp.Appearance.Options.UseForeColor = True
        Me.keyboardHelp.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.keyboardHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.keyboardHelp.Location = New System.Drawing.Point(4, 502)
        Me.keyboardHelp.Margin = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.keyboardHelp.Name = "keyboardHelp"
        Me.keyboardHelp.Size = New System.Drawing.Size(814, 18)
        Me.keyboardHelp.TabIndex = 7
        Me.keyboardHelp.Text = "F2  Kaydet     ·     Shift+F2  Kaydet ve yeni     ·     Enter  Yeni satır"
        '
        'PanelControlRight
        '
        Me.PanelControlRight.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControlRight.Appearance.Options.UseBackColor = True
        Me.PanelControlRight.AppearanceCaption.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.PanelControlRight.AppearanceCaption.ForeColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.PanelControlRight.AppearanceCaption.Options.UseFont = True
        Me.PanelControlRight.AppearanceCaption.Options.UseForeColor = True
        Me.PanelControlRight.Controls.Add(Me.TableLayoutRight)
        Me.PanelControlRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControlRight.GroupStyle = DevExpress.Utils.GroupStyle.Title
        Me.PanelControlRight.Location = New System.Drawing.Point(4, 0)
        Me.PanelControlRight.Name = "PanelControlRight"
        Me.PanelControlRight.Padding = New System.Windows.Forms.Padding(8)
        Me.PanelControlRight.ShowCaption = False
        Me.PanelControlRight.Size = New System.Drawing.Size(331, 552)
        Me.PanelControlRight.TabIndex = 0
        Me.PanelControlRight.Text = "İlgililer ve Yorumlar"
        '
        'TableLayoutRight
        '
        Me.TableLayoutRight.BackColor = System.Drawing.Color.White
        Me.TableLayoutRight.ColumnCount = 1
        Me.TableLayoutRight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutRight.Controls.Add(Me.XtraTabControl1, 0, 0)
        Me.TableLayoutRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutRight.Location = New System.Drawing.Point(10, 10)
        Me.TableLayoutRight.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutRight.Name = "TableLayoutRight"
        Me.TableLayoutRight.RowCount = 1
        Me.TableLayoutRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutRight.Size = New System.Drawing.Size(311, 532)
        Me.TableLayoutRight.TabIndex = 0
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.UserDocument1)
        Me.XtraTabPage3.Controls.Add(Me.documentHint)
        Me.XtraTabPage3.ImageOptions.Image = My.Resources.Resources.attachment_16x16
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(1158, 553)
        Me.XtraTabPage3.Text = "Dokümanlar"
        '
        'UserDocument1
        '
        Me.UserDocument1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserDocument1.Enabled = False
        Me.UserDocument1.Location = New System.Drawing.Point(0, 29)
        Me.UserDocument1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UserDocument1.Name = "UserDocument1"
        Me.UserDocument1.Size = New System.Drawing.Size(1158, 524)
        Me.UserDocument1.TabIndex = 0
        '
        'documentHint
        '
        Me.documentHint.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.documentHint.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(175, Byte), Integer))
        Me.documentHint.Appearance.Options.UseBackColor = True
        Me.documentHint.Appearance.Options.UseForeColor = True
        Me.documentHint.Appearance.Options.UseTextOptions = True
        Me.documentHint.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.documentHint.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.documentHint.Dock = System.Windows.Forms.DockStyle.Top
        Me.documentHint.Location = New System.Drawing.Point(0, 0)
        Me.documentHint.Name = "documentHint"
        Me.documentHint.Padding = New System.Windows.Forms.Padding(8)
        Me.documentHint.Size = New System.Drawing.Size(1158, 29)
        Me.documentHint.TabIndex = 1
        Me.documentHint.Text = "Doküman eklemek için önce aktiviteyi kaydedin."
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage4.ImageOptions.Image = CType(componentResourceManager.GetObject("XtraTabPage4.ImageOptions.Image"), System.Drawing.Image)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(1158, 553)
        Me.XtraTabPage4.Text = "Geçmiş aktiviteler"
        '
        'FrmAktivite
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1223, 699)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.IconOptions.Icon = CType(componentResourceManager.GetObject("FrmAktivite.IconOptions.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(760, 480)
        Me.Name = "FrmAktivite"
        Me.Ribbon = Me.RibbonControl1
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Teklif Aktivitesi"
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secDurum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtaktivitenot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txthatnot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtguncellemetar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtteklifrefno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsirano.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txteskiaktivite.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkhatirlat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtekleyen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtguncelleyen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtiptalnedeni.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chktamam.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkfireli.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkfiresiz.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAktiviteTipi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.activityParticipants.ResumeLayout(False)
        Me.activityParticipants.PerformLayout()
        CType(Me.txtEkip.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtilgili.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        Me.recordInfoPage.ResumeLayout(False)
        Me.activityRecordInfo.ResumeLayout(False)
        Me.activityRecordInfo.PerformLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.TableLayoutRoot.ResumeLayout(False)
        Me.TableLayoutRoot.PerformLayout()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl2.ResumeLayout(False)
        Me.activityPage.ResumeLayout(False)
        CType(Me.SplitContainerTop.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerTop.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerTop.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerTop.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerTop.ResumeLayout(False)
        CType(Me.GroupControlActivity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlActivity.ResumeLayout(False)
        Me.activityScrollPanel.ResumeLayout(False)
        Me.TableLayoutActivity.ResumeLayout(False)
        Me.TableLayoutActivity.PerformLayout()
        Me.activityFields.ResumeLayout(False)
        Me.activityFields.PerformLayout()
        CType(Me.txtaktivetar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtaktivetar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutStatus.ResumeLayout(False)
        Me.offerFields.ResumeLayout(False)
        Me.offerFields.PerformLayout()
        CType(Me.txtTeklifDurum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.descriptionHeader.ResumeLayout(False)
        Me.descriptionHeader.PerformLayout()
        Me.reminderHeader.ResumeLayout(False)
        Me.reminderHeader.PerformLayout()
        CType(Me.txthattar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txthattar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.reminderDetails.ResumeLayout(False)
        Me.reminderDetails.PerformLayout()
        CType(Me.PanelControlRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlRight.ResumeLayout(False)
        Me.TableLayoutRight.ResumeLayout(False)
        Me.XtraTabPage3.ResumeLayout(False)
        Me.XtraTabPage4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTanAktiviteTip
    Inherits DevExpress.XtraEditors.XtraForm
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTanAktiviteTip))
        Me.picResim = New DevExpress.XtraEditors.PictureEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtAciklama = New DevExpress.XtraEditors.TextEdit()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.btnKaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYeni = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSil = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKapat = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtId = New DevExpress.XtraEditors.TextEdit()
        Me.checkAktif = New DevExpress.XtraEditors.CheckEdit()
        Me.txtModul = New DevExpress.XtraEditors.LookUpEdit()
        CType(Me.picResim.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAciklama.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtId.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkAktif.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtModul.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picResim
        '
        Me.picResim.Location = New System.Drawing.Point(12, 39)
        Me.picResim.Name = "picResim"
        Me.picResim.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.picResim.Size = New System.Drawing.Size(74, 60)
        Me.picResim.TabIndex = 3
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(92, 48)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Açıklama"
        '
        'txtAciklama
        '
        Me.txtAciklama.Location = New System.Drawing.Point(153, 44)
        Me.txtAciklama.Name = "txtAciklama"
        Me.txtAciklama.Properties.MaxLength = 40
        Me.txtAciklama.Size = New System.Drawing.Size(152, 22)
        Me.txtAciklama.TabIndex = 0
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnKaydet, Me.btnKapat, Me.btnYeni, Me.btnSil})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 4
        '
        'Bar2
        '
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKaydet, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnYeni, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSil, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKapat, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar2.OptionsBar.DrawBorder = False
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        '
        'btnKaydet
        '
        Me.btnKaydet.Caption = "Kaydet"
        Me.btnKaydet.Id = 0
        Me.btnKaydet.ImageOptions.Image = CType(resources.GetObject("btnKaydet.ImageOptions.Image"), System.Drawing.Image)
        Me.btnKaydet.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F2)
        Me.btnKaydet.Name = "btnKaydet"
        '
        'btnYeni
        '
        Me.btnYeni.Caption = "Yeni"
        Me.btnYeni.Id = 2
        Me.btnYeni.ImageOptions.Image = My.Resources.Resources.additem_16x16
        Me.btnYeni.Name = "btnYeni"
        '
        'btnSil
        '
        Me.btnSil.Caption = "Sil"
        Me.btnSil.Id = 3
        Me.btnSil.ImageOptions.Image = CType(resources.GetObject("btnSil.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSil.Name = "btnSil"
        '
        'btnKapat
        '
        Me.btnKapat.Caption = "Kapat"
        Me.btnKapat.Id = 1
        Me.btnKapat.ImageOptions.Image = CType(resources.GetObject("btnKapat.ImageOptions.Image"), System.Drawing.Image)
        Me.btnKapat.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Escape)
        Me.btnKapat.Name = "btnKapat"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(528, 33)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 393)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(528, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 33)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 360)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(528, 33)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 360)
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GridControl1.Location = New System.Drawing.Point(0, 105)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.MenuManager = Me.BarManager1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(528, 288)
        Me.GridControl1.TabIndex = 7
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Açıklama"
        Me.GridColumn1.FieldName = "ACIKLAMA"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "ID"
        Me.GridColumn2.FieldName = "ID"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.ShowInCustomizationForm = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(392, 53)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl2.TabIndex = 8
        Me.LabelControl2.Text = "Modül"
        Me.LabelControl2.Visible = False
        '
        'txtId
        '
        Me.txtId.Location = New System.Drawing.Point(472, 72)
        Me.txtId.Name = "txtId"
        Me.txtId.Size = New System.Drawing.Size(24, 22)
        Me.txtId.TabIndex = 14
        Me.txtId.Visible = False
        '
        'checkAktif
        '
        Me.checkAktif.Location = New System.Drawing.Point(311, 46)
        Me.checkAktif.MenuManager = Me.BarManager1
        Me.checkAktif.Name = "checkAktif"
        Me.checkAktif.Properties.Caption = "Aktif ?"
        Me.checkAktif.Size = New System.Drawing.Size(75, 20)
        Me.checkAktif.TabIndex = 2
        '
        'txtModul
        '
        Me.txtModul.Location = New System.Drawing.Point(153, 72)
        Me.txtModul.Name = "txtModul"
        Me.txtModul.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtModul.Properties.NullText = ""
        Me.txtModul.Size = New System.Drawing.Size(152, 22)
        Me.txtModul.TabIndex = 1
        Me.txtModul.Visible = False
        '
        'FrmTanAktiviteTip
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(528, 393)
        Me.Controls.Add(Me.checkAktif)
        Me.Controls.Add(Me.txtId)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.txtAciklama)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.picResim)
        Me.Controls.Add(Me.txtModul)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IconOptions.Image = CType(resources.GetObject("FrmTanAktiviteTip.IconOptions.Image"), System.Drawing.Image)
        Me.Name = "FrmTanAktiviteTip"
        Me.Text = "Aktivite Tipi Tanım"
        CType(Me.picResim.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAciklama.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtId.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkAktif.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtModul.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

	End Sub
    Friend WithEvents picResim As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAciklama As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents btnKaydet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnKapat As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnYeni As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSil As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtId As DevExpress.XtraEditors.TextEdit
    Friend WithEvents checkAktif As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtModul As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
#End Region
End Class

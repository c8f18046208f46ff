<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAktiviteKanban
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        If disposing Then Timer.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TableColumnDefinition1 As DevExpress.XtraEditors.TableLayout.TableColumnDefinition = New DevExpress.XtraEditors.TableLayout.TableColumnDefinition()
        Dim TableRowDefinition1 As DevExpress.XtraEditors.TableLayout.TableRowDefinition = New DevExpress.XtraEditors.TableLayout.TableRowDefinition()
        Dim TableRowDefinition2 As DevExpress.XtraEditors.TableLayout.TableRowDefinition = New DevExpress.XtraEditors.TableLayout.TableRowDefinition()
        Dim TableRowDefinition3 As DevExpress.XtraEditors.TableLayout.TableRowDefinition = New DevExpress.XtraEditors.TableLayout.TableRowDefinition()
        Dim TableRowDefinition4 As DevExpress.XtraEditors.TableLayout.TableRowDefinition = New DevExpress.XtraEditors.TableLayout.TableRowDefinition()
        Dim TableRowDefinition5 As DevExpress.XtraEditors.TableLayout.TableRowDefinition = New DevExpress.XtraEditors.TableLayout.TableRowDefinition()
        Dim TileViewItemElement1 As DevExpress.XtraGrid.Views.Tile.TileViewItemElement = New DevExpress.XtraGrid.Views.Tile.TileViewItemElement()
        Dim TileViewItemElement2 As DevExpress.XtraGrid.Views.Tile.TileViewItemElement = New DevExpress.XtraGrid.Views.Tile.TileViewItemElement()
        Dim TileViewItemElement3 As DevExpress.XtraGrid.Views.Tile.TileViewItemElement = New DevExpress.XtraGrid.Views.Tile.TileViewItemElement()
        Dim TileViewItemElement4 As DevExpress.XtraGrid.Views.Tile.TileViewItemElement = New DevExpress.XtraGrid.Views.Tile.TileViewItemElement()
        Dim TileViewItemElement5 As DevExpress.XtraGrid.Views.Tile.TileViewItemElement = New DevExpress.XtraGrid.Views.Tile.TileViewItemElement()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAktiviteKanban))
        Me.TileViewColumn3 = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.TileViewColumn4 = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.TileViewColumn2 = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.TileViewColumn6 = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.TileViewColumn7 = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.colILGILI = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.TileViewColumn1 = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.TileView1 = New DevExpress.XtraGrid.Views.Tile.TileView()
        Me.TileViewColumn5 = New DevExpress.XtraGrid.Columns.TileViewColumn()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.txtGroup = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtTarihSekli = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtIlkTar = New DevExpress.XtraEditors.DateEdit()
        Me.txtSonTar = New DevExpress.XtraEditors.DateEdit()
        Me.DockManager1 = New DevExpress.XtraBars.Docking.DockManager(Me.components)
        Me.DockPanel1 = New DevExpress.XtraBars.Docking.DockPanel()
        Me.DockPanel1_Container = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.txtDakika = New DevExpress.XtraEditors.TextEdit()
        Me.chkOtomatik = New DevExpress.XtraEditors.ToggleSwitch()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TileView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTarihSekli.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIlkTar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIlkTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSonTar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSonTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DockPanel1.SuspendLayout()
        Me.DockPanel1_Container.SuspendLayout()
        CType(Me.txtDakika.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOtomatik.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TileViewColumn3
        '
        Me.TileViewColumn3.Caption = "Aktivite Tarihi"
        Me.TileViewColumn3.DisplayFormat.FormatString = "g"
        Me.TileViewColumn3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.TileViewColumn3.FieldName = "TEKAKTTAR"
        Me.TileViewColumn3.Name = "TileViewColumn3"
        Me.TileViewColumn3.Visible = True
        Me.TileViewColumn3.VisibleIndex = 2
        '
        'TileViewColumn4
        '
        Me.TileViewColumn4.AppearanceCell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.TileViewColumn4.AppearanceCell.Options.UseForeColor = True
        Me.TileViewColumn4.Caption = "Ünvan"
        Me.TileViewColumn4.FieldName = "CARUNVAN"
        Me.TileViewColumn4.Name = "TileViewColumn4"
        Me.TileViewColumn4.Visible = True
        Me.TileViewColumn4.VisibleIndex = 3
        '
        'TileViewColumn2
        '
        Me.TileViewColumn2.Caption = "Açıklama"
        Me.TileViewColumn2.FieldName = "TEKAKTNOT"
        Me.TileViewColumn2.Name = "TileViewColumn2"
        Me.TileViewColumn2.Visible = True
        Me.TileViewColumn2.VisibleIndex = 1
        '
        'TileViewColumn6
        '
        Me.TileViewColumn6.Caption = "Tamamlama Mesajı"
        Me.TileViewColumn6.FieldName = "TEKAKTOKMESAJ"
        Me.TileViewColumn6.Name = "TileViewColumn6"
        Me.TileViewColumn6.Visible = True
        Me.TileViewColumn6.VisibleIndex = 6
        '
        'TileViewColumn7
        '
        Me.TileViewColumn7.Caption = "Güncelleyen"
        Me.TileViewColumn7.FieldName = "GUNCELLEYEN"
        Me.TileViewColumn7.Name = "TileViewColumn7"
        Me.TileViewColumn7.Visible = True
        Me.TileViewColumn7.VisibleIndex = 7
        '
        'colILGILI
        '
        Me.colILGILI.Caption = "İlgili"
        Me.colILGILI.FieldName = "ILGILI"
        Me.colILGILI.Name = "colILGILI"
        Me.colILGILI.Visible = True
        Me.colILGILI.VisibleIndex = 5
        '
        'TileViewColumn1
        '
        Me.TileViewColumn1.Caption = "Durumu"
        Me.TileViewColumn1.FieldName = "TEKAKTDURUMU"
        Me.TileViewColumn1.Name = "TileViewColumn1"
        Me.TileViewColumn1.Visible = True
        Me.TileViewColumn1.VisibleIndex = 0
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(208, 0)
        Me.GridControl1.MainView = Me.TileView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(776, 656)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.TileView1})
        '
        'TileView1
        '
        Me.TileView1.Appearance.EmptySpace.BackColor2 = System.Drawing.Color.White
        Me.TileView1.Appearance.Group.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold)
        Me.TileView1.Appearance.Group.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.TileView1.Appearance.Group.Options.UseFont = True
        Me.TileView1.Appearance.Group.Options.UseForeColor = True
        Me.TileView1.Appearance.Group.Options.UseTextOptions = True
        Me.TileView1.Appearance.Group.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TileView1.Appearance.Group.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.TileView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.TileViewColumn1, Me.TileViewColumn2, Me.TileViewColumn3, Me.TileViewColumn4, Me.TileViewColumn5, Me.colILGILI, Me.TileViewColumn6, Me.TileViewColumn7})
        Me.TileView1.ColumnSet.CheckedColumn = Me.TileViewColumn5
        Me.TileView1.ColumnSet.GroupColumn = Me.colILGILI
        Me.TileView1.GridControl = Me.GridControl1
        Me.TileView1.Name = "TileView1"
        Me.TileView1.OptionsFind.AlwaysVisible = True
        Me.TileView1.OptionsFind.Condition = DevExpress.Data.Filtering.FilterCondition.Like
        Me.TileView1.OptionsFind.FindMode = DevExpress.XtraEditors.FindMode.Always
        Me.TileView1.OptionsTiles.IndentBetweenGroups = 22
        Me.TileView1.OptionsTiles.IndentBetweenItems = 2
        Me.TileView1.OptionsTiles.ItemPadding = New System.Windows.Forms.Padding(7)
        Me.TileView1.OptionsTiles.ItemSize = New System.Drawing.Size(247, 173)
        Me.TileView1.OptionsTiles.LayoutMode = DevExpress.XtraGrid.Views.Tile.TileViewLayoutMode.List
        Me.TileView1.OptionsTiles.Padding = New System.Windows.Forms.Padding(3)
        Me.TileView1.OptionsTiles.RowCount = 0
        Me.TileView1.OptionsTiles.ScrollMode = DevExpress.XtraEditors.TileControlScrollMode.ItemByItem
        Me.TileView1.OptionsTiles.StretchItems = True
        Me.TileView1.OptionsTiles.VerticalContentAlignment = DevExpress.Utils.VertAlignment.Top
        Me.TileView1.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.colILGILI, DevExpress.Data.ColumnSortOrder.Ascending)})
        TableColumnDefinition1.Length.Value = 119.0R
        Me.TileView1.TileColumns.Add(TableColumnDefinition1)
        TableRowDefinition1.Length.Value = 11.0R
        TableRowDefinition2.Length.Value = 19.0R
        TableRowDefinition3.Length.Value = 62.0R
        TableRowDefinition4.Length.Value = 53.0R
        TableRowDefinition5.Length.Value = 14.0R
        Me.TileView1.TileRows.Add(TableRowDefinition1)
        Me.TileView1.TileRows.Add(TableRowDefinition2)
        Me.TileView1.TileRows.Add(TableRowDefinition3)
        Me.TileView1.TileRows.Add(TableRowDefinition4)
        Me.TileView1.TileRows.Add(TableRowDefinition5)
        TileViewItemElement1.Appearance.Normal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        TileViewItemElement1.Appearance.Normal.ForeColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Question
        TileViewItemElement1.Appearance.Normal.Options.UseFont = True
        TileViewItemElement1.Appearance.Normal.Options.UseForeColor = True
        TileViewItemElement1.Column = Me.TileViewColumn3
        TileViewItemElement1.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileViewItemElement1.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.StretchVertical
        TileViewItemElement1.Text = "TileViewColumn3"
        TileViewItemElement1.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopLeft
        TileViewItemElement2.Appearance.Normal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        TileViewItemElement2.Appearance.Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(184, Byte), Integer))
        TileViewItemElement2.Appearance.Normal.Options.UseFont = True
        TileViewItemElement2.Appearance.Normal.Options.UseForeColor = True
        TileViewItemElement2.Column = Me.TileViewColumn4
        TileViewItemElement2.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileViewItemElement2.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.StretchVertical
        TileViewItemElement2.RowIndex = 1
        TileViewItemElement2.StretchHorizontal = True
        TileViewItemElement2.StretchVertical = True
        TileViewItemElement2.Text = "TileViewColumn4"
        TileViewItemElement2.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopLeft
        TileViewItemElement3.Appearance.Normal.Font = New System.Drawing.Font("Calibri", 8.75!)
        TileViewItemElement3.Appearance.Normal.ForeColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.ControlText
        TileViewItemElement3.Appearance.Normal.Options.UseFont = True
        TileViewItemElement3.Appearance.Normal.Options.UseForeColor = True
        TileViewItemElement3.Column = Me.TileViewColumn2
        TileViewItemElement3.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileViewItemElement3.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.StretchVertical
        TileViewItemElement3.RowIndex = 2
        TileViewItemElement3.StretchHorizontal = True
        TileViewItemElement3.StretchVertical = True
        TileViewItemElement3.Text = "TileViewColumn2"
        TileViewItemElement3.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleLeft
        TileViewItemElement3.TextLocation = New System.Drawing.Point(0, -30)
        TileViewItemElement4.Column = Me.TileViewColumn6
        TileViewItemElement4.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileViewItemElement4.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.StretchVertical
        TileViewItemElement4.RowIndex = 3
        TileViewItemElement4.StretchHorizontal = True
        TileViewItemElement4.StretchVertical = True
        TileViewItemElement4.Text = "TileViewColumn6"
        TileViewItemElement4.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopLeft
        TileViewItemElement5.Appearance.Normal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        TileViewItemElement5.Appearance.Normal.ForeColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Information
        TileViewItemElement5.Appearance.Normal.Options.UseFont = True
        TileViewItemElement5.Appearance.Normal.Options.UseForeColor = True
        TileViewItemElement5.Column = Me.TileViewColumn7
        TileViewItemElement5.ImageOptions.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileViewItemElement5.ImageOptions.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.StretchVertical
        TileViewItemElement5.RowIndex = 4
        TileViewItemElement5.StretchHorizontal = True
        TileViewItemElement5.StretchVertical = True
        TileViewItemElement5.Text = "TileViewColumn7"
        TileViewItemElement5.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopLeft
        Me.TileView1.TileTemplate.Add(TileViewItemElement1)
        Me.TileView1.TileTemplate.Add(TileViewItemElement2)
        Me.TileView1.TileTemplate.Add(TileViewItemElement3)
        Me.TileView1.TileTemplate.Add(TileViewItemElement4)
        Me.TileView1.TileTemplate.Add(TileViewItemElement5)
        '
        'TileViewColumn5
        '
        Me.TileViewColumn5.Caption = "Tamamlandı Mı?"
        Me.TileViewColumn5.FieldName = "TEKAKTTAMAM"
        Me.TileViewColumn5.Name = "TileViewColumn5"
        Me.TileViewColumn5.Visible = True
        Me.TileViewColumn5.VisibleIndex = 4
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton1.ImageOptions.Image = CType(resources.GetObject("SimpleButton1.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton1.Location = New System.Drawing.Point(9, 370)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(181, 28)
        Me.SimpleButton1.TabIndex = 9
        Me.SimpleButton1.Text = "Uygula"
        '
        'txtGroup
        '
        Me.txtGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGroup.EnterMoveNextControl = True
        Me.txtGroup.Location = New System.Drawing.Point(9, 344)
        Me.txtGroup.Name = "txtGroup"
        Me.txtGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtGroup.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtGroup.Size = New System.Drawing.Size(181, 20)
        Me.txtGroup.TabIndex = 8
        '
        'txtTarihSekli
        '
        Me.txtTarihSekli.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTarihSekli.EditValue = "Güncelleme Tarihi"
        Me.txtTarihSekli.EnterMoveNextControl = True
        Me.txtTarihSekli.Location = New System.Drawing.Point(9, 31)
        Me.txtTarihSekli.Name = "txtTarihSekli"
        Me.txtTarihSekli.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtTarihSekli.Properties.Items.AddRange(New Object() {"Ekleme Tarihi", "Güncelleme Tarihi"})
        Me.txtTarihSekli.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtTarihSekli.Size = New System.Drawing.Size(181, 20)
        Me.txtTarihSekli.TabIndex = 0
        '
        'RadioGroup1
        '
        Me.RadioGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioGroup1.EditValue = "TEKAKTTAMAM"
        Me.RadioGroup1.EnterMoveNextControl = True
        Me.RadioGroup1.Location = New System.Drawing.Point(2, 27)
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 8.75!, System.Drawing.FontStyle.Bold)
        Me.RadioGroup1.Properties.Appearance.Options.UseFont = True
        Me.RadioGroup1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("TEKAKTTAMAM", "Tümü"), New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Tamamlanan"), New DevExpress.XtraEditors.Controls.RadioGroupItem("0", "Bekleyen")})
        Me.RadioGroup1.Size = New System.Drawing.Size(177, 96)
        Me.RadioGroup1.TabIndex = 0
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.ForeColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.WindowText
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Appearance.Options.UseForeColor = True
        Me.LabelControl3.Location = New System.Drawing.Point(9, 12)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl3.TabIndex = 1
        Me.LabelControl3.Text = "Tarih Şekli"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Appearance.ForeColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.WindowText
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Appearance.Options.UseForeColor = True
        Me.LabelControl4.Location = New System.Drawing.Point(9, 325)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(104, 13)
        Me.LabelControl4.TabIndex = 7
        Me.LabelControl4.Text = "Kanban Görünümü"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.ForeColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.WindowText
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.Location = New System.Drawing.Point(9, 59)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "İlk Tarih"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.ForeColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.WindowText
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Appearance.Options.UseForeColor = True
        Me.LabelControl2.Location = New System.Drawing.Point(9, 104)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "Son Tarih"
        '
        'txtIlkTar
        '
        Me.txtIlkTar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIlkTar.EditValue = Nothing
        Me.txtIlkTar.EnterMoveNextControl = True
        Me.txtIlkTar.Location = New System.Drawing.Point(9, 78)
        Me.txtIlkTar.Name = "txtIlkTar"
        Me.txtIlkTar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtIlkTar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtIlkTar.Properties.DisplayFormat.FormatString = "dd.MM.yyyy dddd"
        Me.txtIlkTar.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtIlkTar.Properties.MaskSettings.Set("mask", "dd.MM.yyyy dddd")
        Me.txtIlkTar.Size = New System.Drawing.Size(181, 20)
        Me.txtIlkTar.TabIndex = 1
        '
        'txtSonTar
        '
        Me.txtSonTar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSonTar.EditValue = Nothing
        Me.txtSonTar.EnterMoveNextControl = True
        Me.txtSonTar.Location = New System.Drawing.Point(9, 123)
        Me.txtSonTar.Name = "txtSonTar"
        Me.txtSonTar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtSonTar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtSonTar.Properties.DisplayFormat.FormatString = "dd.MM.yyyy dddd"
        Me.txtSonTar.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtSonTar.Properties.MaskSettings.Set("mask", "dd.MM.yyyy dddd")
        Me.txtSonTar.Properties.UseMaskAsDisplayFormat = True
        Me.txtSonTar.Size = New System.Drawing.Size(181, 20)
        Me.txtSonTar.TabIndex = 2
        '
        'DockManager1
        '
        Me.DockManager1.Form = Me
        Me.DockManager1.RootPanels.AddRange(New DevExpress.XtraBars.Docking.DockPanel() {Me.DockPanel1})
        Me.DockManager1.TopZIndexControls.AddRange(New String() {"DevExpress.XtraBars.BarDockControl", "DevExpress.XtraBars.StandaloneBarDockControl", "System.Windows.Forms.MenuStrip", "System.Windows.Forms.StatusStrip", "System.Windows.Forms.StatusBar", "DevExpress.XtraBars.Ribbon.RibbonStatusBar", "DevExpress.XtraBars.Ribbon.RibbonControl", "DevExpress.XtraBars.Navigation.OfficeNavigationBar", "DevExpress.XtraBars.Navigation.TileNavPane", "DevExpress.XtraBars.TabFormControl", "DevExpress.XtraBars.FluentDesignSystem.FluentDesignFormControl", "DevExpress.XtraBars.ToolbarForm.ToolbarFormControl"})
        '
        'DockPanel1
        '
        Me.DockPanel1.Controls.Add(Me.DockPanel1_Container)
        Me.DockPanel1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Left
        Me.DockPanel1.ID = New System.Guid("5c2119cb-391c-4a5d-977f-89a1af1f307f")
        Me.DockPanel1.ImageOptions.Image = CType(resources.GetObject("DockPanel1.ImageOptions.Image"), System.Drawing.Image)
        Me.DockPanel1.Location = New System.Drawing.Point(0, 0)
        Me.DockPanel1.Name = "DockPanel1"
        Me.DockPanel1.Options.AllowDockFill = False
        Me.DockPanel1.Options.ShowCloseButton = False
        Me.DockPanel1.Options.ShowMaximizeButton = False
        Me.DockPanel1.Options.ShowMinimizeButton = False
        Me.DockPanel1.OriginalSize = New System.Drawing.Size(208, 200)
        Me.DockPanel1.Size = New System.Drawing.Size(208, 656)
        Me.DockPanel1.TabsScroll = True
        Me.DockPanel1.Text = "İşlem"
        '
        'DockPanel1_Container
        '
        Me.DockPanel1_Container.Controls.Add(Me.txtDakika)
        Me.DockPanel1_Container.Controls.Add(Me.chkOtomatik)
        Me.DockPanel1_Container.Controls.Add(Me.SimpleButton3)
        Me.DockPanel1_Container.Controls.Add(Me.SimpleButton2)
        Me.DockPanel1_Container.Controls.Add(Me.GroupControl1)
        Me.DockPanel1_Container.Controls.Add(Me.SimpleButton1)
        Me.DockPanel1_Container.Controls.Add(Me.txtTarihSekli)
        Me.DockPanel1_Container.Controls.Add(Me.txtGroup)
        Me.DockPanel1_Container.Controls.Add(Me.LabelControl5)
        Me.DockPanel1_Container.Controls.Add(Me.LabelControl6)
        Me.DockPanel1_Container.Controls.Add(Me.LabelControl4)
        Me.DockPanel1_Container.Controls.Add(Me.LabelControl3)
        Me.DockPanel1_Container.Controls.Add(Me.txtIlkTar)
        Me.DockPanel1_Container.Controls.Add(Me.LabelControl1)
        Me.DockPanel1_Container.Controls.Add(Me.txtSonTar)
        Me.DockPanel1_Container.Controls.Add(Me.LabelControl2)
        Me.DockPanel1_Container.Location = New System.Drawing.Point(3, 30)
        Me.DockPanel1_Container.Name = "DockPanel1_Container"
        Me.DockPanel1_Container.Size = New System.Drawing.Size(201, 623)
        Me.DockPanel1_Container.TabIndex = 0
        '
        'txtDakika
        '
        Me.txtDakika.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDakika.EnterMoveNextControl = True
        Me.txtDakika.Location = New System.Drawing.Point(99, 299)
        Me.txtDakika.Name = "txtDakika"
        Me.txtDakika.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDakika.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtDakika.Properties.DisplayFormat.FormatString = "n0"
        Me.txtDakika.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtDakika.Properties.EditFormat.FormatString = "n0"
        Me.txtDakika.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtDakika.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtDakika.Properties.MaskSettings.Set("mask", "n0")
        Me.txtDakika.Properties.NullText = "5"
        Me.txtDakika.Size = New System.Drawing.Size(68, 20)
        Me.txtDakika.TabIndex = 6
        '
        'chkOtomatik
        '
        Me.chkOtomatik.EditValue = True
        Me.chkOtomatik.Location = New System.Drawing.Point(9, 299)
        Me.chkOtomatik.Name = "chkOtomatik"
        Me.chkOtomatik.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.[Default]
        Me.chkOtomatik.Properties.OffText = "Kapalı"
        Me.chkOtomatik.Properties.OnText = "Açık"
        Me.chkOtomatik.Size = New System.Drawing.Size(87, 20)
        Me.chkOtomatik.TabIndex = 5
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton3.ImageOptions.Image = CType(resources.GetObject("SimpleButton3.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton3.Location = New System.Drawing.Point(99, 589)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(89, 31)
        Me.SimpleButton3.TabIndex = 11
        Me.SimpleButton3.Text = "Excel'e Ver"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton2.ImageOptions.Image = CType(resources.GetObject("SimpleButton2.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton2.Location = New System.Drawing.Point(4, 589)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(89, 31)
        Me.SimpleButton2.TabIndex = 10
        Me.SimpleButton2.Text = "Yeni Aktivite"
        '
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.Controls.Add(Me.RadioGroup1)
        Me.GroupControl1.Location = New System.Drawing.Point(9, 149)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(181, 125)
        Me.GroupControl1.TabIndex = 3
        Me.GroupControl1.Text = "Durum"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Appearance.ForeColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.WindowText
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Appearance.Options.UseForeColor = True
        Me.LabelControl5.Location = New System.Drawing.Point(9, 280)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl5.TabIndex = 4
        Me.LabelControl5.Text = "Otomatik Yenile"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl6.Appearance.ForeColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.WindowText
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Appearance.Options.UseForeColor = True
        Me.LabelControl6.Location = New System.Drawing.Point(172, 302)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl6.TabIndex = 1
        Me.LabelControl6.Text = "Dk."
        '
        'FrmAktiviteKanban
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 656)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.DockPanel1)
        Me.IconOptions.Image = CType(resources.GetObject("FrmAktiviteKanban.IconOptions.Image"), System.Drawing.Image)
        Me.LookAndFeel.SkinName = "The Bezier"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Name = "FrmAktiviteKanban"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aktivite Listesi Kanban"
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TileView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTarihSekli.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIlkTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIlkTar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSonTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSonTar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DockPanel1.ResumeLayout(False)
        Me.DockPanel1_Container.ResumeLayout(False)
        Me.DockPanel1_Container.PerformLayout()
        CType(Me.txtDakika.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOtomatik.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents TileView1 As DevExpress.XtraGrid.Views.Tile.TileView
    Friend WithEvents TileViewColumn1 As DevExpress.XtraGrid.Columns.TileViewColumn
    Friend WithEvents TileViewColumn2 As DevExpress.XtraGrid.Columns.TileViewColumn
    Friend WithEvents TileViewColumn3 As DevExpress.XtraGrid.Columns.TileViewColumn
    Friend WithEvents TileViewColumn4 As DevExpress.XtraGrid.Columns.TileViewColumn
    Friend WithEvents TileViewColumn5 As DevExpress.XtraGrid.Columns.TileViewColumn
    Friend WithEvents colILGILI As DevExpress.XtraGrid.Columns.TileViewColumn
    Friend WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtIlkTar As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtSonTar As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtTarihSekli As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtGroup As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DockManager1 As DevExpress.XtraBars.Docking.DockManager
    Friend WithEvents DockPanel1 As DevExpress.XtraBars.Docking.DockPanel
    Friend WithEvents DockPanel1_Container As DevExpress.XtraBars.Docking.ControlContainer
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtDakika As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkOtomatik As DevExpress.XtraEditors.ToggleSwitch
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TileViewColumn6 As DevExpress.XtraGrid.Columns.TileViewColumn
    Friend WithEvents TileViewColumn7 As DevExpress.XtraGrid.Columns.TileViewColumn
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserAktiviteAciklama
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UserAktiviteAciklama))
        Me.GridControl3 = New DevExpress.XtraGrid.GridControl()
        Me.itemsView1 = New DevExpress.XtraGrid.Views.Items.ItemsView()
        Me.colKULADI = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTEKACIKACIKLAMA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTEKACIKILKTAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TileViewColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TileViewColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TileViewColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TileViewColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TileViewColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        CType(Me.GridControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.itemsView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GridControl3
        '
        Me.GridControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl3.Location = New System.Drawing.Point(2, 22)
        Me.GridControl3.MainView = Me.itemsView1
        Me.GridControl3.Name = "GridControl3"
        Me.GridControl3.Size = New System.Drawing.Size(339, 438)
        Me.GridControl3.TabIndex = 1
        Me.GridControl3.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.itemsView1})
        '
        'itemsView1
        '
        Me.itemsView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colKULADI, Me.colTEKACIKACIKLAMA, Me.colTEKACIKILKTAR, Me.TileViewColumn1, Me.TileViewColumn2, Me.TileViewColumn3, Me.TileViewColumn4, Me.TileViewColumn5, Me.GridColumn1})
        Me.itemsView1.GridControl = Me.GridControl3
        Me.itemsView1.HtmlTemplate.Styles = resources.GetString("itemsView1.HtmlTemplate.Styles")
        Me.itemsView1.HtmlTemplate.Template = resources.GetString("itemsView1.HtmlTemplate.Template")
        Me.itemsView1.Name = "itemsView1"
        '
        'colKULADI
        '
        Me.colKULADI.Caption = "TileViewColumn1"
        Me.colKULADI.FieldName = "KULADI"
        Me.colKULADI.Name = "colKULADI"
        Me.colKULADI.Visible = True
        Me.colKULADI.VisibleIndex = 0
        '
        'colTEKACIKACIKLAMA
        '
        Me.colTEKACIKACIKLAMA.Caption = "TileViewColumn2"
        Me.colTEKACIKACIKLAMA.FieldName = "TEKACIKACIKLAMA"
        Me.colTEKACIKACIKLAMA.Name = "colTEKACIKACIKLAMA"
        Me.colTEKACIKACIKLAMA.Visible = True
        Me.colTEKACIKACIKLAMA.VisibleIndex = 1
        '
        'colTEKACIKILKTAR
        '
        Me.colTEKACIKILKTAR.Caption = "TileViewColumn3"
        Me.colTEKACIKILKTAR.DisplayFormat.FormatString = "g"
        Me.colTEKACIKILKTAR.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colTEKACIKILKTAR.FieldName = "TEKACIKILKTAR"
        Me.colTEKACIKILKTAR.Name = "colTEKACIKILKTAR"
        Me.colTEKACIKILKTAR.Visible = True
        Me.colTEKACIKILKTAR.VisibleIndex = 2
        '
        'TileViewColumn1
        '
        Me.TileViewColumn1.Caption = "Yorum No"
        Me.TileViewColumn1.FieldName = "TEKACIKID"
        Me.TileViewColumn1.Name = "TileViewColumn1"
        Me.TileViewColumn1.OptionsColumn.ShowInCustomizationForm = False
        Me.TileViewColumn1.Visible = True
        Me.TileViewColumn1.VisibleIndex = 3
        '
        'TileViewColumn2
        '
        Me.TileViewColumn2.Caption = "Açıklama Kod"
        Me.TileViewColumn2.FieldName = "TEKACIKKOD"
        Me.TileViewColumn2.Name = "TileViewColumn2"
        Me.TileViewColumn2.OptionsColumn.ShowInCustomizationForm = False
        Me.TileViewColumn2.Visible = True
        Me.TileViewColumn2.VisibleIndex = 4
        '
        'TileViewColumn3
        '
        Me.TileViewColumn3.Caption = "Açıklama Ref No"
        Me.TileViewColumn3.FieldName = "TEKACIKREFNO"
        Me.TileViewColumn3.Name = "TileViewColumn3"
        Me.TileViewColumn3.OptionsColumn.ShowInCustomizationForm = False
        Me.TileViewColumn3.Visible = True
        Me.TileViewColumn3.VisibleIndex = 5
        '
        'TileViewColumn4
        '
        Me.TileViewColumn4.Caption = "Açıklama Sıra No"
        Me.TileViewColumn4.FieldName = "TEKACIKSIRANO"
        Me.TileViewColumn4.Name = "TileViewColumn4"
        Me.TileViewColumn4.OptionsColumn.ShowInCustomizationForm = False
        Me.TileViewColumn4.Visible = True
        Me.TileViewColumn4.VisibleIndex = 6
        '
        'TileViewColumn5
        '
        Me.TileViewColumn5.Caption = "Açıklama Modül"
        Me.TileViewColumn5.FieldName = "TEKACIKMODUL"
        Me.TileViewColumn5.Name = "TileViewColumn5"
        Me.TileViewColumn5.OptionsColumn.ShowInCustomizationForm = False
        Me.TileViewColumn5.Visible = True
        Me.TileViewColumn5.VisibleIndex = 7
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "isCurrentUser "
        Me.GridColumn1.FieldName = "isCurrentUser "
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 8
        '
        'GroupControl1
        '
        Me.GroupControl1.CaptionImageOptions.Image = My.Resources.Resources.pielabelstooltips_16x163
        Me.GroupControl1.Controls.Add(Me.GridControl3)
        Me.GroupControl1.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(343, 462)
        Me.GroupControl1.TabIndex = 2
        Me.GroupControl1.Text = "Yorumlar"
        '
        'UserAktiviteAciklama
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupControl1)
        Me.Name = "UserAktiviteAciklama"
        Me.Size = New System.Drawing.Size(343, 462)
        CType(Me.GridControl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.itemsView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GridControl3 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents itemsView1 As DevExpress.XtraGrid.Views.Items.ItemsView
    Friend WithEvents colKULADI As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTEKACIKACIKLAMA As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTEKACIKILKTAR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TileViewColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TileViewColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TileViewColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TileViewColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TileViewColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.dgvMain = New System.Windows.Forms.DataGridView()
        Me.OrderID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OrderName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShopID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShopName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MallID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MallName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OrderDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RegDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShippingDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShippedDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ArrivalDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TimeID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TimeName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StartTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EndTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DelivererID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DelivererName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DeliverNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemURL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Remark = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmsRow = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mniEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mniCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniCopyNo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniCopyOrderURL = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniCopyShopURL = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniCopyMallURL = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniCopyDelivererURL = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mniOpenURL = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniOpenOrderURL = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniOpenShopURL = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniOpenMallURL = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniOpenDelivererURL = New System.Windows.Forms.ToolStripMenuItem()
        Me.tlsMain = New System.Windows.Forms.ToolStrip()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExpand = New System.Windows.Forms.ToolStripButton()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.mniShop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniMall = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniTime = New System.Windows.Forms.ToolStripMenuItem()
        Me.mniDeliverer = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnHelp = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblVer = New System.Windows.Forms.ToolStripLabel()
        Me.hpvMain = New System.Windows.Forms.HelpProvider()
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsRow.SuspendLayout()
        Me.tlsMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvMain
        '
        Me.dgvMain.AllowUserToAddRows = False
        Me.dgvMain.AllowUserToDeleteRows = False
        Me.dgvMain.AllowUserToResizeRows = False
        Me.dgvMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvMain.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.dgvMain.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgvMain.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMain.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.OrderID, Me.StatID, Me.StatName, Me.OrderName, Me.ShopID, Me.ShopName, Me.MallID, Me.MallName, Me.OrderDate, Me.RegDate, Me.ShippingDate, Me.ShippedDate, Me.ArrivalDate, Me.TimeID, Me.TimeName, Me.StartTime, Me.EndTime, Me.DelivererID, Me.DelivererName, Me.DeliverNo, Me.ItemURL, Me.Remark})
        Me.dgvMain.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvMain.Location = New System.Drawing.Point(13, 28)
        Me.dgvMain.MultiSelect = False
        Me.dgvMain.Name = "dgvMain"
        Me.dgvMain.ReadOnly = True
        Me.dgvMain.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvMain.RowHeadersVisible = False
        Me.dgvMain.RowHeadersWidth = 24
        Me.dgvMain.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvMain.RowTemplate.ContextMenuStrip = Me.cmsRow
        Me.dgvMain.RowTemplate.Height = 21
        Me.dgvMain.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMain.Size = New System.Drawing.Size(479, 298)
        Me.dgvMain.TabIndex = 0
        '
        'OrderID
        '
        Me.OrderID.DataPropertyName = "OrderID"
        Me.OrderID.HeaderText = "注文ID"
        Me.OrderID.Name = "OrderID"
        Me.OrderID.ReadOnly = True
        Me.OrderID.Visible = False
        Me.OrderID.Width = 52
        '
        'StatID
        '
        Me.StatID.DataPropertyName = "StatID"
        Me.StatID.HeaderText = "ステータスID"
        Me.StatID.Name = "StatID"
        Me.StatID.ReadOnly = True
        Me.StatID.Visible = False
        Me.StatID.Width = 88
        '
        'StatName
        '
        Me.StatName.DataPropertyName = "StatName"
        Me.StatName.HeaderText = "ステータス"
        Me.StatName.Name = "StatName"
        Me.StatName.ReadOnly = True
        Me.StatName.Width = 93
        '
        'OrderName
        '
        Me.OrderName.DataPropertyName = "OrderName"
        Me.OrderName.HeaderText = "品名"
        Me.OrderName.Name = "OrderName"
        Me.OrderName.ReadOnly = True
        Me.OrderName.Width = 57
        '
        'ShopID
        '
        Me.ShopID.DataPropertyName = "ShopID"
        Me.ShopID.HeaderText = "ショップID"
        Me.ShopID.Name = "ShopID"
        Me.ShopID.ReadOnly = True
        Me.ShopID.Visible = False
        Me.ShopID.Width = 95
        '
        'ShopName
        '
        Me.ShopName.DataPropertyName = "ShopName"
        Me.ShopName.HeaderText = "ショップ名"
        Me.ShopName.Name = "ShopName"
        Me.ShopName.ReadOnly = True
        Me.ShopName.Width = 93
        '
        'MallID
        '
        Me.MallID.DataPropertyName = "MallID"
        Me.MallID.HeaderText = "モールID"
        Me.MallID.Name = "MallID"
        Me.MallID.ReadOnly = True
        Me.MallID.Visible = False
        Me.MallID.Width = 83
        '
        'MallName
        '
        Me.MallName.DataPropertyName = "MallName"
        Me.MallName.HeaderText = "モール名"
        Me.MallName.Name = "MallName"
        Me.MallName.ReadOnly = True
        Me.MallName.Width = 81
        '
        'OrderDate
        '
        Me.OrderDate.DataPropertyName = "ORderDate"
        Me.OrderDate.HeaderText = "注文日"
        Me.OrderDate.Name = "OrderDate"
        Me.OrderDate.ReadOnly = True
        Me.OrderDate.Width = 69
        '
        'RegDate
        '
        Me.RegDate.DataPropertyName = "RegDate"
        Me.RegDate.HeaderText = "受付日"
        Me.RegDate.Name = "RegDate"
        Me.RegDate.ReadOnly = True
        Me.RegDate.Width = 69
        '
        'ShippingDate
        '
        Me.ShippingDate.DataPropertyName = "ShippingDate"
        Me.ShippingDate.HeaderText = "発送予定日"
        Me.ShippingDate.Name = "ShippingDate"
        Me.ShippingDate.ReadOnly = True
        Me.ShippingDate.Width = 93
        '
        'ShippedDate
        '
        Me.ShippedDate.DataPropertyName = "ShippedDate"
        Me.ShippedDate.HeaderText = "発送日"
        Me.ShippedDate.Name = "ShippedDate"
        Me.ShippedDate.ReadOnly = True
        Me.ShippedDate.Width = 69
        '
        'ArrivalDate
        '
        Me.ArrivalDate.DataPropertyName = "ArrivalDate"
        Me.ArrivalDate.HeaderText = "到着予定日"
        Me.ArrivalDate.Name = "ArrivalDate"
        Me.ArrivalDate.ReadOnly = True
        Me.ArrivalDate.Width = 93
        '
        'TimeID
        '
        Me.TimeID.DataPropertyName = "TimeID"
        Me.TimeID.HeaderText = "指定時間帯ID"
        Me.TimeID.Name = "TimeID"
        Me.TimeID.ReadOnly = True
        Me.TimeID.Visible = False
        Me.TimeID.Width = 107
        '
        'TimeName
        '
        Me.TimeName.DataPropertyName = "TimeName"
        Me.TimeName.HeaderText = "指定時間帯"
        Me.TimeName.Name = "TimeName"
        Me.TimeName.ReadOnly = True
        Me.TimeName.Width = 93
        '
        'StartTime
        '
        Me.StartTime.DataPropertyName = "StartTime"
        Me.StartTime.HeaderText = "開始時刻"
        Me.StartTime.Name = "StartTime"
        Me.StartTime.ReadOnly = True
        Me.StartTime.Visible = False
        Me.StartTime.Width = 81
        '
        'EndTime
        '
        Me.EndTime.DataPropertyName = "EndTime"
        Me.EndTime.HeaderText = "終了時刻"
        Me.EndTime.Name = "EndTime"
        Me.EndTime.ReadOnly = True
        Me.EndTime.Visible = False
        Me.EndTime.Width = 81
        '
        'DelivererID
        '
        Me.DelivererID.DataPropertyName = "DelivererID"
        Me.DelivererID.HeaderText = "配送業者ID"
        Me.DelivererID.Name = "DelivererID"
        Me.DelivererID.ReadOnly = True
        Me.DelivererID.Visible = False
        Me.DelivererID.Width = 95
        '
        'DelivererName
        '
        Me.DelivererName.DataPropertyName = "DelivererName"
        Me.DelivererName.HeaderText = "配送業者"
        Me.DelivererName.Name = "DelivererName"
        Me.DelivererName.ReadOnly = True
        Me.DelivererName.Width = 81
        '
        'DeliverNo
        '
        Me.DeliverNo.DataPropertyName = "DeliverNo"
        Me.DeliverNo.HeaderText = "配送番号"
        Me.DeliverNo.Name = "DeliverNo"
        Me.DeliverNo.ReadOnly = True
        Me.DeliverNo.Width = 81
        '
        'ItemURL
        '
        Me.ItemURL.DataPropertyName = "ItemURL"
        Me.ItemURL.HeaderText = "商品URL"
        Me.ItemURL.Name = "ItemURL"
        Me.ItemURL.ReadOnly = True
        Me.ItemURL.Visible = False
        Me.ItemURL.Width = 81
        '
        'Remark
        '
        Me.Remark.DataPropertyName = "Remark"
        Me.Remark.HeaderText = "備考"
        Me.Remark.Name = "Remark"
        Me.Remark.ReadOnly = True
        Me.Remark.Visible = False
        Me.Remark.Width = 57
        '
        'cmsRow
        '
        Me.cmsRow.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mniEdit, Me.mniDelete, Me.ToolStripMenuItem1, Me.mniCopy, Me.ToolStripMenuItem2, Me.mniOpenURL})
        Me.cmsRow.Name = "cmsRow"
        Me.cmsRow.Size = New System.Drawing.Size(213, 120)
        '
        'mniEdit
        '
        Me.mniEdit.Image = CType(resources.GetObject("mniEdit.Image"), System.Drawing.Image)
        Me.mniEdit.Name = "mniEdit"
        Me.mniEdit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.mniEdit.Size = New System.Drawing.Size(212, 26)
        Me.mniEdit.Text = "編集(&E)..."
        '
        'mniDelete
        '
        Me.mniDelete.Image = CType(resources.GetObject("mniDelete.Image"), System.Drawing.Image)
        Me.mniDelete.Name = "mniDelete"
        Me.mniDelete.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.mniDelete.Size = New System.Drawing.Size(212, 26)
        Me.mniDelete.Text = "削除(&D)"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(209, 6)
        '
        'mniCopy
        '
        Me.mniCopy.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mniCopyNo, Me.mniCopyOrderURL, Me.mniCopyShopURL, Me.mniCopyMallURL, Me.mniCopyDelivererURL})
        Me.mniCopy.Image = CType(resources.GetObject("mniCopy.Image"), System.Drawing.Image)
        Me.mniCopy.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mniCopy.Name = "mniCopy"
        Me.mniCopy.Size = New System.Drawing.Size(212, 26)
        Me.mniCopy.Text = "クリップボードにコピー"
        '
        'mniCopyNo
        '
        Me.mniCopyNo.Name = "mniCopyNo"
        Me.mniCopyNo.Size = New System.Drawing.Size(152, 22)
        Me.mniCopyNo.Text = "配送番号"
        '
        'mniCopyOrderURL
        '
        Me.mniCopyOrderURL.Name = "mniCopyOrderURL"
        Me.mniCopyOrderURL.Size = New System.Drawing.Size(152, 22)
        Me.mniCopyOrderURL.Text = "商品URL"
        '
        'mniCopyShopURL
        '
        Me.mniCopyShopURL.Name = "mniCopyShopURL"
        Me.mniCopyShopURL.Size = New System.Drawing.Size(152, 22)
        Me.mniCopyShopURL.Text = "ショップURL"
        '
        'mniCopyMallURL
        '
        Me.mniCopyMallURL.Name = "mniCopyMallURL"
        Me.mniCopyMallURL.Size = New System.Drawing.Size(152, 22)
        Me.mniCopyMallURL.Text = "モールURL"
        '
        'mniCopyDelivererURL
        '
        Me.mniCopyDelivererURL.Name = "mniCopyDelivererURL"
        Me.mniCopyDelivererURL.Size = New System.Drawing.Size(152, 22)
        Me.mniCopyDelivererURL.Text = "配送業者URL"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(209, 6)
        '
        'mniOpenURL
        '
        Me.mniOpenURL.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mniOpenOrderURL, Me.mniOpenShopURL, Me.mniOpenMallURL, Me.mniOpenDelivererURL})
        Me.mniOpenURL.Image = CType(resources.GetObject("mniOpenURL.Image"), System.Drawing.Image)
        Me.mniOpenURL.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mniOpenURL.Name = "mniOpenURL"
        Me.mniOpenURL.Size = New System.Drawing.Size(212, 26)
        Me.mniOpenURL.Text = "URLを開く"
        '
        'mniOpenOrderURL
        '
        Me.mniOpenOrderURL.Name = "mniOpenOrderURL"
        Me.mniOpenOrderURL.Size = New System.Drawing.Size(179, 22)
        Me.mniOpenOrderURL.Text = "商品URL(&I)..."
        '
        'mniOpenShopURL
        '
        Me.mniOpenShopURL.Name = "mniOpenShopURL"
        Me.mniOpenShopURL.Size = New System.Drawing.Size(179, 22)
        Me.mniOpenShopURL.Text = "ショップURL(&S)..."
        '
        'mniOpenMallURL
        '
        Me.mniOpenMallURL.Name = "mniOpenMallURL"
        Me.mniOpenMallURL.Size = New System.Drawing.Size(179, 22)
        Me.mniOpenMallURL.Text = "モールURL(&M)..."
        '
        'mniOpenDelivererURL
        '
        Me.mniOpenDelivererURL.Name = "mniOpenDelivererURL"
        Me.mniOpenDelivererURL.Size = New System.Drawing.Size(179, 22)
        Me.mniOpenDelivererURL.Text = "配送業者URL(&D)..."
        '
        'tlsMain
        '
        Me.tlsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.ToolStripSeparator1, Me.btnExpand, Me.btnRefresh, Me.ToolStripSeparator4, Me.ToolStripSplitButton1, Me.ToolStripSeparator2, Me.btnHelp, Me.ToolStripSeparator3, Me.lblVer})
        Me.tlsMain.Location = New System.Drawing.Point(0, 0)
        Me.tlsMain.Name = "tlsMain"
        Me.tlsMain.Size = New System.Drawing.Size(504, 27)
        Me.tlsMain.TabIndex = 1
        Me.tlsMain.Text = "ToolStrip1"
        '
        'btnNew
        '
        Me.btnNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(23, 24)
        Me.btnNew.Text = "新規"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'btnExpand
        '
        Me.btnExpand.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExpand.Image = CType(resources.GetObject("btnExpand.Image"), System.Drawing.Image)
        Me.btnExpand.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnExpand.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExpand.Name = "btnExpand"
        Me.btnExpand.Size = New System.Drawing.Size(24, 24)
        Me.btnExpand.Text = "表示切替"
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 24)
        Me.btnRefresh.Text = "更新"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mniShop, Me.mniMall, Me.mniTime, Me.mniDeliverer})
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(32, 24)
        Me.ToolStripSplitButton1.Text = "マスタ編集"
        '
        'mniShop
        '
        Me.mniShop.Image = CType(resources.GetObject("mniShop.Image"), System.Drawing.Image)
        Me.mniShop.Name = "mniShop"
        Me.mniShop.Size = New System.Drawing.Size(124, 22)
        Me.mniShop.Text = "ショップ"
        '
        'mniMall
        '
        Me.mniMall.Image = CType(resources.GetObject("mniMall.Image"), System.Drawing.Image)
        Me.mniMall.Name = "mniMall"
        Me.mniMall.Size = New System.Drawing.Size(124, 22)
        Me.mniMall.Text = "モール"
        '
        'mniTime
        '
        Me.mniTime.Image = CType(resources.GetObject("mniTime.Image"), System.Drawing.Image)
        Me.mniTime.Name = "mniTime"
        Me.mniTime.Size = New System.Drawing.Size(124, 22)
        Me.mniTime.Text = "時間帯"
        '
        'mniDeliverer
        '
        Me.mniDeliverer.Image = CType(resources.GetObject("mniDeliverer.Image"), System.Drawing.Image)
        Me.mniDeliverer.Name = "mniDeliverer"
        Me.mniDeliverer.Size = New System.Drawing.Size(124, 22)
        Me.mniDeliverer.Text = "配送業者"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'btnHelp
        '
        Me.btnHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnHelp.Image = CType(resources.GetObject("btnHelp.Image"), System.Drawing.Image)
        Me.btnHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(23, 24)
        Me.btnHelp.Text = "ヘルプ"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 27)
        '
        'lblVer
        '
        Me.lblVer.Name = "lblVer"
        Me.lblVer.Size = New System.Drawing.Size(58, 24)
        Me.lblVer.Text = "ver.1.0.0"
        '
        'hpvMain
        '
        Me.hpvMain.HelpNamespace = ".\MOManager.chm"
        '
        'frmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(504, 338)
        Me.Controls.Add(Me.tlsMain)
        Me.Controls.Add(Me.dgvMain)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(240, 180)
        Me.Name = "frmMain"
        Me.Text = "通販マネージャ"
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsRow.ResumeLayout(False)
        Me.tlsMain.ResumeLayout(False)
        Me.tlsMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvMain As System.Windows.Forms.DataGridView
    Friend WithEvents tlsMain As System.Windows.Forms.ToolStrip
    Friend WithEvents cmsRow As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mniEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents hpvMain As System.Windows.Forms.HelpProvider
    Friend WithEvents lblVer As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents mniShop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniMall As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniDeliverer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniTime As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mniCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mniCopyNo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniCopyOrderURL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniCopyShopURL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniCopyMallURL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniCopyDelivererURL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniOpenURL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniOpenOrderURL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniOpenShopURL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniOpenMallURL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mniOpenDelivererURL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrderID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OrderName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ShopID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ShopName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MallID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MallName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OrderDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RegDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ShippingDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ShippedDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ArrivalDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TimeID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TimeName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StartTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EndTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DelivererID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DelivererName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DeliverNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemURL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Remark As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnExpand As System.Windows.Forms.ToolStripButton

End Class

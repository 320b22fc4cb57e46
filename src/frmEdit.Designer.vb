<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEdit))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtDeliverNo = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.cboDeliverer = New System.Windows.Forms.ComboBox()
        Me.btnClearDeliverer = New System.Windows.Forms.Button()
        Me.btnNewDeliverer = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblMallName = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboStat = New System.Windows.Forms.ComboBox()
        Me.txtOrderName = New System.Windows.Forms.TextBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.cboShop = New System.Windows.Forms.ComboBox()
        Me.btnClearShop = New System.Windows.Forms.Button()
        Me.btnNewShop = New System.Windows.Forms.Button()
        Me.dtpOrder = New System.Windows.Forms.DateTimePicker()
        Me.dtpReg = New System.Windows.Forms.DateTimePicker()
        Me.dtpShipping = New System.Windows.Forms.DateTimePicker()
        Me.dtpShipped = New System.Windows.Forms.DateTimePicker()
        Me.dtpArrival = New System.Windows.Forms.DateTimePicker()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.cboTime = New System.Windows.Forms.ComboBox()
        Me.btnClearTime = New System.Windows.Forms.Button()
        Me.btnNewTime = New System.Windows.Forms.Button()
        Me.txtURL = New System.Windows.Forms.TextBox()
        Me.txtRemark = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.hpvEdit = New System.Windows.Forms.HelpProvider()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 360.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.txtDeliverNo, 1, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 0, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 0, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.SplitContainer3, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblMallName, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cboStat, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOrderName, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.SplitContainer1, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.dtpOrder, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.dtpReg, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.dtpShipping, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.dtpShipped, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.dtpArrival, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.SplitContainer2, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.txtURL, 1, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.txtRemark, 1, 13)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 30)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 14
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(480, 450)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'txtDeliverNo
        '
        Me.txtDeliverNo.Location = New System.Drawing.Point(123, 333)
        Me.txtDeliverNo.Name = "txtDeliverNo"
        Me.txtDeliverNo.Size = New System.Drawing.Size(190, 25)
        Me.txtDeliverNo.TabIndex = 31
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label14.Location = New System.Drawing.Point(0, 330)
        Me.Label14.Margin = New System.Windows.Forms.Padding(0)
        Me.Label14.Name = "Label14"
        Me.Label14.Padding = New System.Windows.Forms.Padding(5)
        Me.Label14.Size = New System.Drawing.Size(120, 30)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "配送番号"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label13.Location = New System.Drawing.Point(0, 390)
        Me.Label13.Margin = New System.Windows.Forms.Padding(0)
        Me.Label13.Name = "Label13"
        Me.Label13.Padding = New System.Windows.Forms.Padding(5)
        Me.Label13.Size = New System.Drawing.Size(120, 60)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "備考"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.Location = New System.Drawing.Point(0, 360)
        Me.Label12.Margin = New System.Windows.Forms.Padding(0)
        Me.Label12.Name = "Label12"
        Me.Label12.Padding = New System.Windows.Forms.Padding(5)
        Me.Label12.Size = New System.Drawing.Size(120, 30)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "商品ページURL"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(120, 300)
        Me.SplitContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.cboDeliverer)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.btnClearDeliverer)
        Me.SplitContainer3.Panel2.Controls.Add(Me.btnNewDeliverer)
        Me.SplitContainer3.Size = New System.Drawing.Size(360, 30)
        Me.SplitContainer3.SplitterDistance = 218
        Me.SplitContainer3.SplitterWidth = 2
        Me.SplitContainer3.TabIndex = 25
        '
        'cboDeliverer
        '
        Me.cboDeliverer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDeliverer.FormattingEnabled = True
        Me.cboDeliverer.Location = New System.Drawing.Point(3, 1)
        Me.cboDeliverer.Name = "cboDeliverer"
        Me.cboDeliverer.Size = New System.Drawing.Size(212, 26)
        Me.cboDeliverer.TabIndex = 23
        '
        'btnClearDeliverer
        '
        Me.btnClearDeliverer.Image = CType(resources.GetObject("btnClearDeliverer.Image"), System.Drawing.Image)
        Me.btnClearDeliverer.Location = New System.Drawing.Point(74, 1)
        Me.btnClearDeliverer.Name = "btnClearDeliverer"
        Me.btnClearDeliverer.Size = New System.Drawing.Size(30, 26)
        Me.btnClearDeliverer.TabIndex = 3
        Me.btnClearDeliverer.UseVisualStyleBackColor = True
        '
        'btnNewDeliverer
        '
        Me.btnNewDeliverer.Location = New System.Drawing.Point(0, 1)
        Me.btnNewDeliverer.Name = "btnNewDeliverer"
        Me.btnNewDeliverer.Size = New System.Drawing.Size(68, 27)
        Me.btnNewDeliverer.TabIndex = 2
        Me.btnNewDeliverer.Text = "新規..."
        Me.btnNewDeliverer.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Location = New System.Drawing.Point(0, 300)
        Me.Label11.Margin = New System.Windows.Forms.Padding(0)
        Me.Label11.Name = "Label11"
        Me.Label11.Padding = New System.Windows.Forms.Padding(5)
        Me.Label11.Size = New System.Drawing.Size(120, 30)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "配送業者"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Location = New System.Drawing.Point(0, 270)
        Me.Label10.Margin = New System.Windows.Forms.Padding(0)
        Me.Label10.Name = "Label10"
        Me.Label10.Padding = New System.Windows.Forms.Padding(5)
        Me.Label10.Size = New System.Drawing.Size(120, 30)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "指定時間帯"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Location = New System.Drawing.Point(0, 240)
        Me.Label9.Margin = New System.Windows.Forms.Padding(0)
        Me.Label9.Name = "Label9"
        Me.Label9.Padding = New System.Windows.Forms.Padding(5)
        Me.Label9.Size = New System.Drawing.Size(120, 30)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "到着予定日"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Location = New System.Drawing.Point(0, 210)
        Me.Label8.Margin = New System.Windows.Forms.Padding(0)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(5)
        Me.Label8.Size = New System.Drawing.Size(120, 30)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "発送日"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Location = New System.Drawing.Point(0, 180)
        Me.Label7.Margin = New System.Windows.Forms.Padding(0)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(5)
        Me.Label7.Size = New System.Drawing.Size(120, 30)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "発送予定日"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Location = New System.Drawing.Point(0, 150)
        Me.Label6.Margin = New System.Windows.Forms.Padding(0)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(5)
        Me.Label6.Size = New System.Drawing.Size(120, 30)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "受付日"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(0, 120)
        Me.Label5.Margin = New System.Windows.Forms.Padding(0)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(5)
        Me.Label5.Size = New System.Drawing.Size(120, 30)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "注文日"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMallName
        '
        Me.lblMallName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMallName.Location = New System.Drawing.Point(120, 90)
        Me.lblMallName.Margin = New System.Windows.Forms.Padding(0)
        Me.lblMallName.Name = "lblMallName"
        Me.lblMallName.Padding = New System.Windows.Forms.Padding(5)
        Me.lblMallName.Size = New System.Drawing.Size(360, 30)
        Me.lblMallName.TabIndex = 9
        Me.lblMallName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(0, 90)
        Me.Label4.Margin = New System.Windows.Forms.Padding(0)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(5)
        Me.Label4.Size = New System.Drawing.Size(120, 30)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "モール"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(0, 60)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(5)
        Me.Label3.Size = New System.Drawing.Size(120, 30)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "ショップ"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(0, 30)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(5)
        Me.Label2.Size = New System.Drawing.Size(120, 30)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "品名"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(5)
        Me.Label1.Size = New System.Drawing.Size(120, 30)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ステータス"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboStat
        '
        Me.cboStat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStat.FormattingEnabled = True
        Me.cboStat.Location = New System.Drawing.Point(123, 3)
        Me.cboStat.Name = "cboStat"
        Me.cboStat.Size = New System.Drawing.Size(135, 26)
        Me.cboStat.TabIndex = 1
        '
        'txtOrderName
        '
        Me.txtOrderName.Location = New System.Drawing.Point(123, 33)
        Me.txtOrderName.Name = "txtOrderName"
        Me.txtOrderName.Size = New System.Drawing.Size(281, 25)
        Me.txtOrderName.TabIndex = 4
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(120, 60)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.cboShop)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnClearShop)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnNewShop)
        Me.SplitContainer1.Size = New System.Drawing.Size(360, 30)
        Me.SplitContainer1.SplitterDistance = 208
        Me.SplitContainer1.SplitterWidth = 2
        Me.SplitContainer1.TabIndex = 7
        '
        'cboShop
        '
        Me.cboShop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboShop.FormattingEnabled = True
        Me.cboShop.Location = New System.Drawing.Point(3, 1)
        Me.cboShop.Name = "cboShop"
        Me.cboShop.Size = New System.Drawing.Size(202, 26)
        Me.cboShop.TabIndex = 6
        '
        'btnClearShop
        '
        Me.btnClearShop.Image = CType(resources.GetObject("btnClearShop.Image"), System.Drawing.Image)
        Me.btnClearShop.Location = New System.Drawing.Point(74, 1)
        Me.btnClearShop.Name = "btnClearShop"
        Me.btnClearShop.Size = New System.Drawing.Size(30, 26)
        Me.btnClearShop.TabIndex = 1
        Me.btnClearShop.UseVisualStyleBackColor = True
        '
        'btnNewShop
        '
        Me.btnNewShop.Location = New System.Drawing.Point(0, 1)
        Me.btnNewShop.Name = "btnNewShop"
        Me.btnNewShop.Size = New System.Drawing.Size(68, 26)
        Me.btnNewShop.TabIndex = 0
        Me.btnNewShop.Text = "新規..."
        Me.btnNewShop.UseVisualStyleBackColor = True
        '
        'dtpOrder
        '
        Me.dtpOrder.Checked = False
        Me.dtpOrder.Location = New System.Drawing.Point(123, 123)
        Me.dtpOrder.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.dtpOrder.MinDate = New Date(2010, 1, 1, 0, 0, 0, 0)
        Me.dtpOrder.Name = "dtpOrder"
        Me.dtpOrder.ShowCheckBox = True
        Me.dtpOrder.Size = New System.Drawing.Size(153, 25)
        Me.dtpOrder.TabIndex = 11
        '
        'dtpReg
        '
        Me.dtpReg.Checked = False
        Me.dtpReg.Location = New System.Drawing.Point(123, 153)
        Me.dtpReg.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.dtpReg.MinDate = New Date(2010, 1, 1, 0, 0, 0, 0)
        Me.dtpReg.Name = "dtpReg"
        Me.dtpReg.ShowCheckBox = True
        Me.dtpReg.Size = New System.Drawing.Size(153, 25)
        Me.dtpReg.TabIndex = 13
        '
        'dtpShipping
        '
        Me.dtpShipping.Checked = False
        Me.dtpShipping.Location = New System.Drawing.Point(123, 183)
        Me.dtpShipping.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.dtpShipping.MinDate = New Date(2010, 1, 1, 0, 0, 0, 0)
        Me.dtpShipping.Name = "dtpShipping"
        Me.dtpShipping.ShowCheckBox = True
        Me.dtpShipping.Size = New System.Drawing.Size(153, 25)
        Me.dtpShipping.TabIndex = 15
        '
        'dtpShipped
        '
        Me.dtpShipped.Checked = False
        Me.dtpShipped.Location = New System.Drawing.Point(123, 213)
        Me.dtpShipped.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.dtpShipped.MinDate = New Date(2010, 1, 1, 0, 0, 0, 0)
        Me.dtpShipped.Name = "dtpShipped"
        Me.dtpShipped.ShowCheckBox = True
        Me.dtpShipped.Size = New System.Drawing.Size(153, 25)
        Me.dtpShipped.TabIndex = 17
        '
        'dtpArrival
        '
        Me.dtpArrival.Checked = False
        Me.dtpArrival.Location = New System.Drawing.Point(123, 243)
        Me.dtpArrival.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.dtpArrival.MinDate = New Date(2010, 1, 1, 0, 0, 0, 0)
        Me.dtpArrival.Name = "dtpArrival"
        Me.dtpArrival.ShowCheckBox = True
        Me.dtpArrival.Size = New System.Drawing.Size(153, 25)
        Me.dtpArrival.TabIndex = 19
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(120, 270)
        Me.SplitContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.cboTime)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnClearTime)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnNewTime)
        Me.SplitContainer2.Size = New System.Drawing.Size(360, 30)
        Me.SplitContainer2.SplitterDistance = 143
        Me.SplitContainer2.SplitterWidth = 2
        Me.SplitContainer2.TabIndex = 24
        '
        'cboTime
        '
        Me.cboTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTime.FormattingEnabled = True
        Me.cboTime.Location = New System.Drawing.Point(3, 1)
        Me.cboTime.Name = "cboTime"
        Me.cboTime.Size = New System.Drawing.Size(137, 26)
        Me.cboTime.TabIndex = 21
        '
        'btnClearTime
        '
        Me.btnClearTime.Image = CType(resources.GetObject("btnClearTime.Image"), System.Drawing.Image)
        Me.btnClearTime.Location = New System.Drawing.Point(74, 1)
        Me.btnClearTime.Name = "btnClearTime"
        Me.btnClearTime.Size = New System.Drawing.Size(30, 26)
        Me.btnClearTime.TabIndex = 2
        Me.btnClearTime.UseVisualStyleBackColor = True
        '
        'btnNewTime
        '
        Me.btnNewTime.Location = New System.Drawing.Point(0, 1)
        Me.btnNewTime.Name = "btnNewTime"
        Me.btnNewTime.Size = New System.Drawing.Size(68, 27)
        Me.btnNewTime.TabIndex = 1
        Me.btnNewTime.Text = "新規..."
        Me.btnNewTime.UseVisualStyleBackColor = True
        '
        'txtURL
        '
        Me.txtURL.Location = New System.Drawing.Point(123, 363)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(354, 25)
        Me.txtURL.TabIndex = 27
        '
        'txtRemark
        '
        Me.txtRemark.Location = New System.Drawing.Point(123, 393)
        Me.txtRemark.Multiline = True
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Size = New System.Drawing.Size(354, 54)
        Me.txtRemark.TabIndex = 29
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(278, 486)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(104, 33)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "登録"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(388, 486)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(104, 33)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblHelp
        '
        Me.lblHelp.Image = CType(resources.GetObject("lblHelp.Image"), System.Drawing.Image)
        Me.lblHelp.Location = New System.Drawing.Point(472, 7)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(20, 20)
        Me.lblHelp.TabIndex = 3
        '
        'hpvEdit
        '
        Me.hpvEdit.HelpNamespace = ".\MOManager.chm"
        '
        'frmEdit
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(501, 531)
        Me.Controls.Add(Me.lblHelp)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "注文情報の登録/編集"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboStat As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtOrderName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboShop As System.Windows.Forms.ComboBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents btnNewShop As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblMallName As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtpOrder As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtpReg As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtpShipping As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpShipped As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpArrival As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboTime As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboDeliverer As System.Windows.Forms.ComboBox
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents btnNewDeliverer As System.Windows.Forms.Button
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents btnNewTime As System.Windows.Forms.Button
    Friend WithEvents btnClearShop As System.Windows.Forms.Button
    Friend WithEvents btnClearDeliverer As System.Windows.Forms.Button
    Friend WithEvents btnClearTime As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtURL As System.Windows.Forms.TextBox
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtDeliverNo As System.Windows.Forms.TextBox
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents hpvEdit As System.Windows.Forms.HelpProvider
End Class

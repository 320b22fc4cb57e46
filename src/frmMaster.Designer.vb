<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMaster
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMaster))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboData = New System.Windows.Forms.ComboBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tbpShop = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtShopRemark = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtShopURL = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtShopName = New System.Windows.Forms.TextBox()
        Me.chkDelShop = New System.Windows.Forms.CheckBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.cboMall = New System.Windows.Forms.ComboBox()
        Me.btnClearMall = New System.Windows.Forms.Button()
        Me.btnNewMall = New System.Windows.Forms.Button()
        Me.tbpMall = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtMallRemark = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtMallURL = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtMallName = New System.Windows.Forms.TextBox()
        Me.chkDelMall = New System.Windows.Forms.CheckBox()
        Me.tbpTime = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.tmbEnd = New MOManager.TimeBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtTimeName = New System.Windows.Forms.TextBox()
        Me.chkDelTime = New System.Windows.Forms.CheckBox()
        Me.tmbStart = New MOManager.TimeBox()
        Me.tbpDeliverer = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtDelivererRemark = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtDelivererURL = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtDelivererName = New System.Windows.Forms.TextBox()
        Me.chkDelDeliverer = New System.Windows.Forms.CheckBox()
        Me.lstTime = New System.Windows.Forms.CheckedListBox()
        Me.imlTab = New System.Windows.Forms.ImageList(Me.components)
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.hpvMaster = New System.Windows.Forms.HelpProvider()
        Me.TabControl1.SuspendLayout()
        Me.tbpShop.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.tbpMall.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.tbpTime.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.tbpDeliverer.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "対象データ："
        '
        'cboData
        '
        Me.cboData.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboData.FormattingEnabled = True
        Me.cboData.Location = New System.Drawing.Point(99, 10)
        Me.cboData.Name = "cboData"
        Me.cboData.Size = New System.Drawing.Size(204, 26)
        Me.cboData.TabIndex = 1
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tbpShop)
        Me.TabControl1.Controls.Add(Me.tbpMall)
        Me.TabControl1.Controls.Add(Me.tbpTime)
        Me.TabControl1.Controls.Add(Me.tbpDeliverer)
        Me.TabControl1.ImageList = Me.imlTab
        Me.TabControl1.Location = New System.Drawing.Point(13, 44)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(464, 283)
        Me.TabControl1.TabIndex = 2
        '
        'tbpShop
        '
        Me.tbpShop.Controls.Add(Me.TableLayoutPanel1)
        Me.tbpShop.ImageIndex = 0
        Me.tbpShop.Location = New System.Drawing.Point(4, 27)
        Me.tbpShop.Name = "tbpShop"
        Me.tbpShop.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpShop.Size = New System.Drawing.Size(456, 252)
        Me.tbpShop.TabIndex = 0
        Me.tbpShop.Text = "ショップ"
        Me.tbpShop.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.txtShopRemark, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtShopURL, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtShopName, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.chkDelShop, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.SplitContainer1, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 6)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(443, 180)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'txtShopRemark
        '
        Me.txtShopRemark.Location = New System.Drawing.Point(123, 93)
        Me.txtShopRemark.Multiline = True
        Me.txtShopRemark.Name = "txtShopRemark"
        Me.txtShopRemark.Size = New System.Drawing.Size(309, 54)
        Me.txtShopRemark.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(0, 90)
        Me.Label5.Margin = New System.Windows.Forms.Padding(0)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(5)
        Me.Label5.Size = New System.Drawing.Size(120, 60)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "備考"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShopURL
        '
        Me.txtShopURL.Location = New System.Drawing.Point(123, 63)
        Me.txtShopURL.Name = "txtShopURL"
        Me.txtShopURL.Size = New System.Drawing.Size(309, 25)
        Me.txtShopURL.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(0, 60)
        Me.Label4.Margin = New System.Windows.Forms.Padding(0)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(5)
        Me.Label4.Size = New System.Drawing.Size(120, 30)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "ショップURL"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(0, 30)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(5)
        Me.Label3.Size = New System.Drawing.Size(120, 30)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "モール"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(5)
        Me.Label2.Size = New System.Drawing.Size(120, 30)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "ショップ名"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShopName
        '
        Me.txtShopName.Location = New System.Drawing.Point(123, 3)
        Me.txtShopName.Name = "txtShopName"
        Me.txtShopName.Size = New System.Drawing.Size(193, 25)
        Me.txtShopName.TabIndex = 1
        '
        'chkDelShop
        '
        Me.chkDelShop.AutoSize = True
        Me.chkDelShop.Enabled = False
        Me.chkDelShop.Location = New System.Drawing.Point(123, 153)
        Me.chkDelShop.Name = "chkDelShop"
        Me.chkDelShop.Size = New System.Drawing.Size(123, 22)
        Me.chkDelShop.TabIndex = 8
        Me.chkDelShop.Text = "一覧から削除する"
        Me.chkDelShop.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(120, 30)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.cboMall)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnClearMall)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnNewMall)
        Me.SplitContainer1.Size = New System.Drawing.Size(323, 30)
        Me.SplitContainer1.SplitterDistance = 201
        Me.SplitContainer1.SplitterWidth = 2
        Me.SplitContainer1.TabIndex = 9
        '
        'cboMall
        '
        Me.cboMall.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMall.FormattingEnabled = True
        Me.cboMall.Location = New System.Drawing.Point(3, 3)
        Me.cboMall.Name = "cboMall"
        Me.cboMall.Size = New System.Drawing.Size(193, 26)
        Me.cboMall.TabIndex = 3
        '
        'btnClearMall
        '
        Me.btnClearMall.Image = CType(resources.GetObject("btnClearMall.Image"), System.Drawing.Image)
        Me.btnClearMall.Location = New System.Drawing.Point(77, 3)
        Me.btnClearMall.Name = "btnClearMall"
        Me.btnClearMall.Size = New System.Drawing.Size(30, 26)
        Me.btnClearMall.TabIndex = 2
        Me.btnClearMall.UseVisualStyleBackColor = True
        '
        'btnNewMall
        '
        Me.btnNewMall.Location = New System.Drawing.Point(3, 3)
        Me.btnNewMall.Name = "btnNewMall"
        Me.btnNewMall.Size = New System.Drawing.Size(68, 27)
        Me.btnNewMall.TabIndex = 2
        Me.btnNewMall.Text = "新規..."
        Me.btnNewMall.UseVisualStyleBackColor = True
        '
        'tbpMall
        '
        Me.tbpMall.Controls.Add(Me.TableLayoutPanel2)
        Me.tbpMall.ImageIndex = 1
        Me.tbpMall.Location = New System.Drawing.Point(4, 23)
        Me.tbpMall.Name = "tbpMall"
        Me.tbpMall.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpMall.Size = New System.Drawing.Size(456, 256)
        Me.tbpMall.TabIndex = 1
        Me.tbpMall.Text = "モール"
        Me.tbpMall.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.txtMallRemark, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label6, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.txtMallURL, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label7, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label9, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.txtMallName, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.chkDelMall, 1, 3)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(6, 6)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(443, 150)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'txtMallRemark
        '
        Me.txtMallRemark.Location = New System.Drawing.Point(123, 63)
        Me.txtMallRemark.Multiline = True
        Me.txtMallRemark.Name = "txtMallRemark"
        Me.txtMallRemark.Size = New System.Drawing.Size(309, 54)
        Me.txtMallRemark.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Location = New System.Drawing.Point(0, 60)
        Me.Label6.Margin = New System.Windows.Forms.Padding(0)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(5)
        Me.Label6.Size = New System.Drawing.Size(120, 60)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "備考"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMallURL
        '
        Me.txtMallURL.Location = New System.Drawing.Point(123, 33)
        Me.txtMallURL.Name = "txtMallURL"
        Me.txtMallURL.Size = New System.Drawing.Size(309, 25)
        Me.txtMallURL.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Location = New System.Drawing.Point(0, 30)
        Me.Label7.Margin = New System.Windows.Forms.Padding(0)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(5)
        Me.Label7.Size = New System.Drawing.Size(120, 30)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "モールURL"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Location = New System.Drawing.Point(0, 0)
        Me.Label9.Margin = New System.Windows.Forms.Padding(0)
        Me.Label9.Name = "Label9"
        Me.Label9.Padding = New System.Windows.Forms.Padding(5)
        Me.Label9.Size = New System.Drawing.Size(120, 30)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "モール名"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMallName
        '
        Me.txtMallName.Location = New System.Drawing.Point(123, 3)
        Me.txtMallName.Name = "txtMallName"
        Me.txtMallName.Size = New System.Drawing.Size(193, 25)
        Me.txtMallName.TabIndex = 1
        '
        'chkDelMall
        '
        Me.chkDelMall.AutoSize = True
        Me.chkDelMall.Enabled = False
        Me.chkDelMall.Location = New System.Drawing.Point(123, 123)
        Me.chkDelMall.Name = "chkDelMall"
        Me.chkDelMall.Size = New System.Drawing.Size(123, 22)
        Me.chkDelMall.TabIndex = 8
        Me.chkDelMall.Text = "一覧から削除する"
        Me.chkDelMall.UseVisualStyleBackColor = True
        '
        'tbpTime
        '
        Me.tbpTime.Controls.Add(Me.TableLayoutPanel3)
        Me.tbpTime.ImageIndex = 2
        Me.tbpTime.Location = New System.Drawing.Point(4, 23)
        Me.tbpTime.Name = "tbpTime"
        Me.tbpTime.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpTime.Size = New System.Drawing.Size(456, 256)
        Me.tbpTime.TabIndex = 2
        Me.tbpTime.Text = "時間帯"
        Me.tbpTime.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.Controls.Add(Me.tmbEnd, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label8, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label10, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label11, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.txtTimeName, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.chkDelTime, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.tmbStart, 1, 1)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 6)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 4
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(443, 120)
        Me.TableLayoutPanel3.TabIndex = 2
        '
        'tmbEnd
        '
        Me.tmbEnd.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tmbEnd.Location = New System.Drawing.Point(123, 63)
        Me.tmbEnd.Name = "tmbEnd"
        Me.tmbEnd.Size = New System.Drawing.Size(172, 24)
        Me.tmbEnd.TabIndex = 10
        Me.tmbEnd.TimeStr = "0000"
        Me.tmbEnd.TimeValue = New Date(CType(0, Long))
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Location = New System.Drawing.Point(0, 60)
        Me.Label8.Margin = New System.Windows.Forms.Padding(0)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(5)
        Me.Label8.Size = New System.Drawing.Size(120, 30)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "終了時刻"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Location = New System.Drawing.Point(0, 30)
        Me.Label10.Margin = New System.Windows.Forms.Padding(0)
        Me.Label10.Name = "Label10"
        Me.Label10.Padding = New System.Windows.Forms.Padding(5)
        Me.Label10.Size = New System.Drawing.Size(120, 30)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "開始時刻"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Location = New System.Drawing.Point(0, 0)
        Me.Label11.Margin = New System.Windows.Forms.Padding(0)
        Me.Label11.Name = "Label11"
        Me.Label11.Padding = New System.Windows.Forms.Padding(5)
        Me.Label11.Size = New System.Drawing.Size(120, 30)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "表示用文字列"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTimeName
        '
        Me.txtTimeName.Location = New System.Drawing.Point(123, 3)
        Me.txtTimeName.Name = "txtTimeName"
        Me.txtTimeName.Size = New System.Drawing.Size(193, 25)
        Me.txtTimeName.TabIndex = 1
        '
        'chkDelTime
        '
        Me.chkDelTime.AutoSize = True
        Me.chkDelTime.Enabled = False
        Me.chkDelTime.Location = New System.Drawing.Point(123, 93)
        Me.chkDelTime.Name = "chkDelTime"
        Me.chkDelTime.Size = New System.Drawing.Size(123, 22)
        Me.chkDelTime.TabIndex = 8
        Me.chkDelTime.Text = "一覧から削除する"
        Me.chkDelTime.UseVisualStyleBackColor = True
        '
        'tmbStart
        '
        Me.tmbStart.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tmbStart.Location = New System.Drawing.Point(123, 33)
        Me.tmbStart.Name = "tmbStart"
        Me.tmbStart.Size = New System.Drawing.Size(172, 24)
        Me.tmbStart.TabIndex = 9
        Me.tmbStart.TimeStr = "0000"
        Me.tmbStart.TimeValue = New Date(CType(0, Long))
        '
        'tbpDeliverer
        '
        Me.tbpDeliverer.Controls.Add(Me.TableLayoutPanel4)
        Me.tbpDeliverer.ImageIndex = 3
        Me.tbpDeliverer.Location = New System.Drawing.Point(4, 23)
        Me.tbpDeliverer.Name = "tbpDeliverer"
        Me.tbpDeliverer.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpDeliverer.Size = New System.Drawing.Size(456, 256)
        Me.tbpDeliverer.TabIndex = 3
        Me.tbpDeliverer.Text = "配送業者"
        Me.tbpDeliverer.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel4.Controls.Add(Me.txtDelivererRemark, 1, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.Label12, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.txtDelivererURL, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Label13, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Label14, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label15, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.txtDelivererName, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.chkDelDeliverer, 1, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.lstTime, 1, 1)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(6, 6)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 5
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(443, 240)
        Me.TableLayoutPanel4.TabIndex = 1
        '
        'txtDelivererRemark
        '
        Me.txtDelivererRemark.Location = New System.Drawing.Point(123, 153)
        Me.txtDelivererRemark.Multiline = True
        Me.txtDelivererRemark.Name = "txtDelivererRemark"
        Me.txtDelivererRemark.Size = New System.Drawing.Size(309, 54)
        Me.txtDelivererRemark.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.Location = New System.Drawing.Point(0, 150)
        Me.Label12.Margin = New System.Windows.Forms.Padding(0)
        Me.Label12.Name = "Label12"
        Me.Label12.Padding = New System.Windows.Forms.Padding(5)
        Me.Label12.Size = New System.Drawing.Size(120, 60)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "備考"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDelivererURL
        '
        Me.txtDelivererURL.Location = New System.Drawing.Point(123, 123)
        Me.txtDelivererURL.Name = "txtDelivererURL"
        Me.txtDelivererURL.Size = New System.Drawing.Size(309, 25)
        Me.txtDelivererURL.TabIndex = 5
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label13.Location = New System.Drawing.Point(0, 120)
        Me.Label13.Margin = New System.Windows.Forms.Padding(0)
        Me.Label13.Name = "Label13"
        Me.Label13.Padding = New System.Windows.Forms.Padding(5)
        Me.Label13.Size = New System.Drawing.Size(120, 30)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "業者URL"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label14.Location = New System.Drawing.Point(0, 30)
        Me.Label14.Margin = New System.Windows.Forms.Padding(0)
        Me.Label14.Name = "Label14"
        Me.Label14.Padding = New System.Windows.Forms.Padding(5)
        Me.Label14.Size = New System.Drawing.Size(120, 90)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "指定可能時間帯"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label15.Location = New System.Drawing.Point(0, 0)
        Me.Label15.Margin = New System.Windows.Forms.Padding(0)
        Me.Label15.Name = "Label15"
        Me.Label15.Padding = New System.Windows.Forms.Padding(5)
        Me.Label15.Size = New System.Drawing.Size(120, 30)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "業者名"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDelivererName
        '
        Me.txtDelivererName.Location = New System.Drawing.Point(123, 3)
        Me.txtDelivererName.Name = "txtDelivererName"
        Me.txtDelivererName.Size = New System.Drawing.Size(193, 25)
        Me.txtDelivererName.TabIndex = 1
        '
        'chkDelDeliverer
        '
        Me.chkDelDeliverer.AutoSize = True
        Me.chkDelDeliverer.Enabled = False
        Me.chkDelDeliverer.Location = New System.Drawing.Point(123, 213)
        Me.chkDelDeliverer.Name = "chkDelDeliverer"
        Me.chkDelDeliverer.Size = New System.Drawing.Size(123, 22)
        Me.chkDelDeliverer.TabIndex = 8
        Me.chkDelDeliverer.Text = "一覧から削除する"
        Me.chkDelDeliverer.UseVisualStyleBackColor = True
        '
        'lstTime
        '
        Me.lstTime.FormattingEnabled = True
        Me.lstTime.Location = New System.Drawing.Point(123, 33)
        Me.lstTime.Name = "lstTime"
        Me.lstTime.Size = New System.Drawing.Size(193, 84)
        Me.lstTime.TabIndex = 9
        '
        'imlTab
        '
        Me.imlTab.ImageStream = CType(resources.GetObject("imlTab.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlTab.TransparentColor = System.Drawing.Color.Transparent
        Me.imlTab.Images.SetKeyName(0, "shop.png")
        Me.imlTab.Images.SetKeyName(1, "cashregister.png")
        Me.imlTab.Images.SetKeyName(2, "watch.png")
        Me.imlTab.Images.SetKeyName(3, "truck.png")
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(257, 329)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(107, 31)
        Me.btnUpdate.TabIndex = 3
        Me.btnUpdate.Text = "登録"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(370, 329)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(107, 31)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "閉じる"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblHelp
        '
        Me.lblHelp.Image = CType(resources.GetObject("lblHelp.Image"), System.Drawing.Image)
        Me.lblHelp.Location = New System.Drawing.Point(457, 9)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(20, 20)
        Me.lblHelp.TabIndex = 5
        '
        'hpvMaster
        '
        Me.hpvMaster.HelpNamespace = ".\MOManager.chm"
        '
        'frmMaster
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(489, 366)
        Me.Controls.Add(Me.lblHelp)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cboData)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "マスタ編集"
        Me.TabControl1.ResumeLayout(False)
        Me.tbpShop.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.tbpMall.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.tbpTime.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.tbpDeliverer.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboData As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tbpShop As System.Windows.Forms.TabPage
    Friend WithEvents tbpMall As System.Windows.Forms.TabPage
    Friend WithEvents tbpTime As System.Windows.Forms.TabPage
    Friend WithEvents tbpDeliverer As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtShopName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboMall As System.Windows.Forms.ComboBox
    Friend WithEvents txtShopURL As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtShopRemark As System.Windows.Forms.TextBox
    Friend WithEvents chkDelShop As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtMallRemark As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtMallURL As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtMallName As System.Windows.Forms.TextBox
    Friend WithEvents chkDelMall As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtTimeName As System.Windows.Forms.TextBox
    Friend WithEvents chkDelTime As System.Windows.Forms.CheckBox
    Friend WithEvents tmbEnd As TimeBox
    Friend WithEvents tmbStart As TimeBox
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtDelivererRemark As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDelivererURL As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtDelivererName As System.Windows.Forms.TextBox
    Friend WithEvents chkDelDeliverer As System.Windows.Forms.CheckBox
    Friend WithEvents lstTime As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents imlTab As System.Windows.Forms.ImageList
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents btnNewMall As System.Windows.Forms.Button
    Friend WithEvents btnClearMall As System.Windows.Forms.Button
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents hpvMaster As System.Windows.Forms.HelpProvider
End Class

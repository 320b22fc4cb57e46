' A dialog for entering a new order or changing an existing one, working on the tables held in
' frmMain.BaseData and saving through XmlDb to the XML files under .\Data. The caller sets Mode
' and, for editing, OrderRow before the form loads. Load then binds the four combos in InitForm
' and, in Edit mode, fills the controls from the grid row in DispData, which sets the deliverer
' before the time so that the filtered time list is in place first. Changing the shop looks up its
' mall name, and changing the deliverer narrows the time list. Pressing OK runs ValidationCheck
' and then SaveData, and closes only when both succeed.
Option Explicit On

Imports MOManager.DateTimeUtility
Imports MOManager.XMLDatabase

Public Class frmEdit
    ''' <summary>
    ''' 編集モード
    ''' </summary>
    Friend Enum EditMode As Integer
        ''' <summary>
        ''' 新規
        ''' </summary>
        NewOrder

        ''' <summary>
        ''' 編集
        ''' </summary>
        Edit
    End Enum

    ''' <summary>
    ''' フォームモード
    ''' </summary>
    Friend WriteOnly Property Mode As EditMode
        Set(ByVal value As EditMode)
            ' frmEdit_Load reads this field, so the value must be set before the form is shown;
            ' changing it afterwards has no effect on what is displayed.
            PRP_Mode = value
        End Set
    End Property
    ''' <summary>
    ''' Defaults to NewOrder, so a form opened without setting Mode starts blank and saves by adding
    ''' a row.
    ''' </summary>
    Private PRP_Mode As EditMode = EditMode.NewOrder

    ''' <summary>
    ''' 編集中の行
    ''' </summary>
    Friend WriteOnly Property OrderRow As DataGridViewRow
        Set(ByVal value As DataGridViewRow)
            ' Only DispData and the Edit branch of SaveData read this row. They address its cells
            ' by column name, so the row must come from a grid with columns such as StatID,
            ' OrderName, ShopID, MallName and the five date columns.
            PRP_OrderRow = value
        End Set
    End Property
    ''' <summary>
    ''' Must be set before loading whenever Mode is Edit, because DispData dereferences it without a
    ''' check.
    ''' </summary>
    Private PRP_OrderRow As DataGridViewRow

    ''' <summary>
    ''' フォームロードイベント
    ''' </summary>
    Private Sub frmEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' フォームの初期化
        InitForm()

        ' InitForm has to run first, because assigning SelectedValue in DispData only finds a
        ' match once DataSource and ValueMember are bound.
        If PRP_Mode = EditMode.Edit Then
            ' 編集モードの場合、行のデータを表示
            DispData()
        End If
    End Sub

    ''' <summary>
    ''' ヘルプアイコンクリックイベント
    ''' </summary>
    Private Sub lblHelp_Click(sender As System.Object, e As System.EventArgs) Handles lblHelp.Click
        ' ヘルプを表示
        Help.ShowHelp(Me, hpvEdit.HelpNamespace, "w_edit.html")
    End Sub

    ''' <summary>
    ''' ショップ選択が変更された時の処理
    ''' </summary>
    Private Sub cboShop_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboShop.SelectedIndexChanged
        ' A value of -1 comes from InitForm or from btnClearShop_Click. The label is blanked here
        ' because there is no ShopID to look up.
        If cboShop.SelectedIndex = -1 Then
            lblMallName.Text = String.Empty
            Exit Sub
        End If

        ' Both start empty, so if either lookup finds nothing the label is left blank rather than
        ' showing the previous shop's mall.
        Dim strMallID As String = String.Empty
        Dim strMallName As String = String.Empty

        ' ショップに紐づくモールＩＤを取得する
        Using objShopDb As New XmlDb(".\Data", "Shops.xml", System.Text.Encoding.UTF8)
            ' The filter is built by concatenation. For example, ShopID 3 gives "ShopID = 3"; if
            ' that row's MallID is 2, the second lookup then uses "MallID = 2". SelectValue
            ' reports success as a Boolean and places the found value in its first argument.
            If objShopDb.SelectValue(strMallID, "MallID", _
                                     "ShopID = " + cboShop.SelectedValue.ToString, "", "", "", Nothing) Then
                ' モールＩＤからモール名を取得する
                Using objMallDb As New XmlDb(".\Data", "Malls.xml", System.Text.Encoding.UTF8)
                    ' The result is ignored, so a missing mall simply leaves strMallName as the
                    ' SelectValue call left it.
                    Call objMallDb.SelectValue(strMallName, "MallName", _
                                               "MallID = " + strMallID, "", "", "", Nothing)
                End Using
            End If
        End Using

        ' モール名を表示する
        lblMallName.Text = strMallName
    End Sub

    ''' <summary>
    ''' 配送業者が変更された時の処理
    ''' </summary>
    Private Sub cboDeliverer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDeliverer.SelectedIndexChanged
        ' 配送業者が選択されていない場合、時間帯を再描画
        If cboDeliverer.SelectedIndex = -1 Then
            ' With no deliverer chosen, the full Times table is rebound so that every time band
            ' can be picked again.
            cboTime.DataSource = frmMain.BaseData.Tables("Times")
            Exit Sub
        End If

        ' 配送業者IDから、時間帯IDを取得
        Dim strTimeID As String = String.Empty
        ' If the deliverer lookup fails, strFilter stays empty, and the DataView then applies no
        ' row filter and keeps every time band.
        Dim strFilter As String = String.Empty
        Using objDelDb As New XmlDb(".\Data", "Deliverers.xml", System.Text.Encoding.UTF8)
            ' データが取得できた場合
            If objDelDb.SelectValue(strTimeID, "TimeID", _
                                    "DelivererID = " + cboDeliverer.SelectedValue.ToString, "", "", "", Nothing) Then
                ' IDを「,」区切りで分割
                Dim arrTimeIDs() As String = strTimeID.Split(","c)

                ' 絞り込み用SQL文を作成
                For Each id As String In arrTimeIDs
                    ' This builds an OR chain over the comma-separated IDs. For example, TimeID
                    ' "1,3" produces " TimeID = 1 OR  TimeID = 3"; the first ID gets no leading OR
                    ' because strFilter is still empty at that point.
                    If Not strFilter.Equals(String.Empty) Then
                        strFilter += " OR "
                    End If
                    strFilter += " TimeID = " + id
                Next
            End If
        End Using

        ' 配送業者IDでフィルタした時間帯をコンボボックスにセット
        ' ToTable makes a copy with the same column names, so the DisplayMember and ValueMember
        ' set in InitForm still apply.
        cboTime.DataSource = New DataView(frmMain.BaseData.Tables("Times"), strFilter, String.Empty, DataViewRowState.CurrentRows).ToTable
    End Sub

    ''' <summary>
    ''' 「新規...」ボタンクリックイベント
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewShop.Click, btnNewTime.Click, btnNewDeliverer.Click
        ' マスター編集画面を作成
        Dim fDialog As New frmMaster
        ' One handler serves all three buttons, and Select Case True picks the branch whose button
        ' raised Click to choose the master table that frmMaster edits.
        fDialog.Mode = frmMaster.EditMode.NewData               ' [新規...]モードに
        Select Case True
            Case sender.Equals(btnNewShop)
                fDialog.Master = "Shops"
            Case sender.Equals(btnNewTime)
                fDialog.Master = "Times"
            Case sender.Equals(btnNewDeliverer)
                fDialog.Master = "Deliverers"
        End Select

        ' マスター編集画面を表示
        If fDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' マスター編集画面で[OK]が選択されたら、ドロップダウンのデータを再セット
            Select Case True
                ' DataSource is reassigned and DisplayMember and ValueMember are set again, and
                ' then the last item in the table's order is selected. Changing the index also
                ' fires cboShop_SelectedIndexChanged, which refreshes the mall label.
                Case sender.Equals(btnNewShop)
                    cboShop.DataSource = frmMain.BaseData.Tables("Shops")
                    cboShop.DisplayMember = "ShopName"
                    cboShop.ValueMember = "ShopID"
                    cboShop.SelectedIndex = cboShop.Items.Count - 1
                Case sender.Equals(btnNewTime)
                    ' Rebinding to the whole Times table drops any filter that the current
                    ' deliverer had applied.
                    cboTime.DataSource = frmMain.BaseData.Tables("Times")
                    cboTime.DisplayMember = "DispText"
                    cboTime.ValueMember = "TimeID"
                    cboTime.SelectedIndex = cboTime.Items.Count - 1
                Case sender.Equals(btnNewDeliverer)
                    ' Selecting the last deliverer fires cboDeliverer_SelectedIndexChanged, which
                    ' rebinds cboTime to that deliverer's filtered time bands.
                    cboDeliverer.DataSource = frmMain.BaseData.Tables("Deliverers")
                    cboDeliverer.DisplayMember = "DelivererName"
                    cboDeliverer.ValueMember = "DelivererID"
                    cboDeliverer.SelectedIndex = cboDeliverer.Items.Count - 1
            End Select

        End If

        ' 画面を破棄
        fDialog.Dispose()
    End Sub

    ''' <summary>
    ''' ショップクリアボタン押下時の処理
    ''' </summary>
    Private Sub btnClearShop_Click(sender As System.Object, e As System.EventArgs) Handles btnClearShop.Click
        ' コンボをクリアする
        ' Set twice: under Mono the first -1 moves a bound list back to its first row.
        cboShop.SelectedIndex = -1
        cboShop.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' 時間帯クリアボタン押下時の処理
    ''' </summary>
    Private Sub btnClearTime_Click(sender As System.Object, e As System.EventArgs) Handles btnClearTime.Click
        ' コンボをクリアする
        ' Set twice: under Mono the first -1 moves a bound list back to its first row.
        cboTime.SelectedIndex = -1
        cboTime.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' 配送業者クリアボタン押下時の処理
    ''' </summary>
    Private Sub btnClearDeliverer_Click(sender As System.Object, e As System.EventArgs) Handles btnClearDeliverer.Click
        ' コンボをクリアする(時間帯も併せて)
        ' Set twice: under Mono the first -1 moves a bound list back to its first row.
        cboDeliverer.SelectedIndex = -1
        cboDeliverer.SelectedIndex = -1
        ' Clearing the deliverer has already rebound cboTime to the full Times table through its
        ' SelectedIndexChanged handler. Clearing the time afterwards stops a band from staying
        ' selected after its deliverer has been removed.
        cboTime.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' [登録]ボタン押下時の処理
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' 入力チェックをする
        If ValidationCheck() Then
            ' 登録する
            If SaveData() Then
                ' DialogResult=OKで閉じる
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        End If
    End Sub

    ''' <summary>
    ''' フォームの初期化
    ''' </summary>
    Private Sub InitForm()
        ' ステータスコンボボックス設定
        cboStat.DataSource = frmMain.BaseData.Tables("Stats")
        ' DisplayMember and ValueMember are set after DataSource, and SelectedValue lookups in
        ' DispData and SaveData depend on ValueMember.
        cboStat.DisplayMember = "DispText"
        cboStat.ValueMember = "StatID"
        ' Leaving the status unselected makes ValidationCheck reject the form until the user
        ' chooses one.
        cboStat.SelectedIndex = -1

        ' ショップコンボボックス設定
        cboShop.DataSource = frmMain.BaseData.Tables("Shops")
        cboShop.DisplayMember = "ShopName"
        cboShop.ValueMember = "ShopID"
        cboShop.SelectedIndex = -1      ' 初期値は未選択状態

        ' 時刻コンボボックスは、配送業者が選択された時にリストアップされるので、ここで設定するのは名称とIDの関連付けだけ
        cboTime.DataSource = frmMain.BaseData.Tables("Times")
        ' The index is not reset here because setting cboDeliverer to -1 below fires its handler,
        ' which rebinds cboTime; the time is cleared only after that.
        cboTime.DisplayMember = "DispText"
        cboTime.ValueMember = "TimeID"

        ' 配送業者コンボボックス設定
        cboDeliverer.DataSource = frmMain.BaseData.Tables("Deliverers")
        cboDeliverer.DisplayMember = "DelivererName"
        cboDeliverer.ValueMember = "DelivererID"
        ' This assignment fires cboDeliverer_SelectedIndexChanged, which resets cboTime to the
        ' full Times list.
        cboDeliverer.SelectedIndex = -1     ' 初期値は未選択状態

        ' 時間帯は、初期値は未選択状態
        cboTime.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' データを表示する
    ''' </summary>
    Private Sub DispData()
        ' ステータス
        cboStat.SelectedValue = PRP_OrderRow.Cells("StatID").Value

        ' 品名
        txtOrderName.Text = PRP_OrderRow.Cells("OrderName").Value.ToString

        ' ショップ
        cboShop.SelectedValue = PRP_OrderRow.Cells("ShopID").Value

        ' モール名
        lblMallName.Text = PRP_OrderRow.Cells("MallName").Value.ToString

        ' 日付となっているテキスト系が空でない場合のみ、日付に変換してからコントロールにセットする
        ' 注文日
        dtpOrder.Checked = Not PRP_OrderRow.Cells("OrderDate").Value.ToString.Equals(String.Empty)
        ' A DBNull cell's ToString is empty, so null dates and blank dates both leave the picker
        ' unchecked. DateUtil.StrDate is called only for non-empty text. The same pattern is used
        ' for the four dates that follow.
        If dtpOrder.Checked Then dtpOrder.Value = DateUtil.StrDate(PRP_OrderRow.Cells("OrderDate").Value.ToString)

        ' 受付日
        dtpReg.Checked = Not PRP_OrderRow.Cells("RegDate").Value.ToString.Equals(String.Empty)
        If dtpReg.Checked Then dtpReg.Value = DateUtil.StrDate(PRP_OrderRow.Cells("RegDate").Value.ToString)

        ' 発送予定日
        dtpShipping.Checked = Not PRP_OrderRow.Cells("ShippingDate").Value.ToString.Equals(String.Empty)
        If dtpShipping.Checked Then dtpShipping.Value = DateUtil.StrDate(PRP_OrderRow.Cells("ShippingDate").Value.ToString)

        ' 発送日
        dtpShipped.Checked = Not PRP_OrderRow.Cells("ShippedDate").Value.ToString.Equals(String.Empty)
        If dtpShipped.Checked Then dtpShipped.Value = DateUtil.StrDate(PRP_OrderRow.Cells("ShippedDate").Value.ToString)

        ' 到着予定日
        dtpArrival.Checked = Not PRP_OrderRow.Cells("ArrivalDate").Value.ToString.Equals(String.Empty)
        If dtpArrival.Checked Then dtpArrival.Value = DateUtil.StrDate(PRP_OrderRow.Cells("ArrivalDate").Value.ToString)

        ' 配送業者
        cboDeliverer.SelectedValue = PRP_OrderRow.Cells("DelivererID").Value

        ' 時間帯
        cboTime.SelectedValue = PRP_OrderRow.Cells("TimeID").Value

        ' 配送番号
        txtDeliverNo.Text = PRP_OrderRow.Cells("DeliverNo").Value.ToString

        ' 商品URL
        txtURL.Text = PRP_OrderRow.Cells("ItemURL").Value.ToString

        ' 備考
        txtRemark.Text = PRP_OrderRow.Cells("Remark").Value.ToString
    End Sub

    ''' <summary>
    ''' 入力チェックをする
    ''' </summary>
    Private Function ValidationCheck() As Boolean
        ' Every check runs even after one fails, so all the problems are reported together in a
        ' single message box.
        Dim bolRet As Boolean = True
        ' These two lists grow in step, one entry per failed check, so lstControl(0) is the
        ' control for the first message.
        Dim lstMsg As New List(Of String)
        Dim lstControl As New List(Of Control)

        ' ステータスが選択されているか？
        If cboStat.SelectedIndex = -1 Then
            bolRet = False
            lstMsg.Add("ステータスが選択されていません")
            lstControl.Add(cboStat)
        End If

        ' 品名が入力されているか？
        If txtOrderName.Text.Trim.Equals(String.Empty) Then
            bolRet = False
            lstMsg.Add("品名が入力されていません")
            lstControl.Add(txtOrderName)
        End If

        ' URLが入力されている場合は正しい形式であるか？
        If Not txtURL.Text.Trim.Equals(String.Empty) Then
            If txtURL.Text.Length < 8 OrElse (Not txtURL.Text.Substring(0, 7).ToLower.Equals("http://") AndAlso Not txtURL.Text.Substring(0, 8).ToLower.Equals("https://")) Then
                bolRet = False
                lstMsg.Add("URLは「http://」または「https://」で始まる文字列を指定してください")
                lstControl.Add(txtURL)
            End If
        End If

        ' NGの場合、メッセージ表示、先頭フォーカス
        If bolRet = False Then
            ' The messages are joined with CRLF so that each problem appears on its own line of
            ' the box.
            MsgBox(String.Join(vbCrLf, lstMsg.ToArray), MsgBoxStyle.Exclamation, "入力エラー")
            ' Focus goes to the control of the first failed check, in the order status, order
            ' name, URL.
            lstControl(0).Focus()
        End If

        Return bolRet
    End Function

    ''' <summary>
    ''' データを保存する
    ''' </summary>
    Private Function SaveData() As Boolean
        ' Stays False unless a save succeeds, so btnOK_Click keeps the dialog open on every other
        ' path.
        Dim bolRet As Boolean = False

        ' モードによって更新内容を変える
        Select Case PRP_Mode
            ' 新規登録
            Case EditMode.NewOrder
                ' NewRow takes the Orders table's schema, but the row does not join the table
                ' until Rows.Add is called below.
                Dim newrow As DataRow = frmMain.BaseData.Tables("Orders").NewRow
                ' 受注ID
                newrow("OrderID") = modCommon.GetNextID("Orders")
                ' ステータス
                newrow("StatID") = cboStat.SelectedValue
                ' 品名
                newrow("OrderName") = txtOrderName.Text
                ' ショップID
                If cboShop.SelectedIndex = -1 Then
                    ' When no shop is chosen, 0 is stored in place of a ShopID, and TimeID and
                    ' DelivererID are handled the same way.
                    newrow("ShopID") = 0
                Else
                    newrow("ShopID") = cboShop.SelectedValue
                End If

                ' 日付系
                ' [設定なし]以外は時刻部分を0にして格納
                ' 注文日
                If dtpOrder.Checked Then
                    newrow("OrderDate") = DateUtil.SetNullTime(dtpOrder.Value)
                Else
                    ' An unchecked picker stores DBNull, which DispData later reads back as empty
                    ' text and so shows as unchecked.
                    newrow("OrderDate") = DBNull.Value
                End If
                ' 受付日
                If dtpReg.Checked Then
                    newrow("RegDate") = DateUtil.SetNullTime(dtpReg.Value)
                Else
                    newrow("RegDate") = DBNull.Value
                End If
                ' 発送予定日
                If dtpShipping.Checked Then
                    newrow("ShippingDate") = DateUtil.SetNullTime(dtpShipping.Value)
                Else
                    newrow("ShippingDate") = DBNull.Value
                End If
                ' 発送日
                If dtpShipped.Checked Then
                    newrow("ShippedDate") = DateUtil.SetNullTime(dtpShipped.Value)
                Else
                    newrow("ShippedDate") = DBNull.Value
                End If
                ' 到着予定日
                If dtpArrival.Checked Then
                    newrow("ArrivalDate") = DateUtil.SetNullTime(dtpArrival.Value)
                Else
                    newrow("ArrivalDate") = DBNull.Value
                End If

                ' 時間帯ID
                If cboTime.SelectedIndex = -1 Then
                    newrow("TimeID") = 0
                Else
                    newrow("TimeID") = cboTime.SelectedValue
                End If
                ' 配送業者ID
                If cboDeliverer.SelectedIndex = -1 Then
                    newrow("DelivererID") = 0
                Else
                    newrow("DelivererID") = cboDeliverer.SelectedValue
                End If
                ' 配送番号
                newrow("DeliverNo") = txtDeliverNo.Text.Trim
                ' URL
                newrow("ItemURL") = txtURL.Text.Trim
                ' 備考
                newrow("Remark") = txtRemark.Text

                ' メモリ内テーブルに追加
                frmMain.BaseData.Tables("Orders").Rows.Add(newrow)

                ' DB更新
                Using objDB As New XmlDb(".\Data", "Orders.xml", System.Text.Encoding.UTF8)
                    ' SaveAll writes out the whole in-memory Orders table, which at this point
                    ' already includes the new row.
                    If objDB.SaveAll(frmMain.BaseData.Tables("Orders"), "", "", Nothing) = False Then
                        ' objDB.Exception holds the error from the failed save, and its message is
                        ' appended to the alert.
                        MsgBox("データの登録が失敗しました" + vbCrLf + objDB.Exception.Message, _
                               MsgBoxStyle.Exclamation, _
                               "登録エラー")
                        ' On failure bolRet stays False, so btnOK_Click leaves the dialog open. The row
                        ' is taken out again, so that 登録 can add it once more.
                        frmMain.BaseData.Tables("Orders").Rows.Remove(newrow)
                        ' Remains False, which keeps the dialog open so the user can retry.
                        bolRet = False
                    Else
                        ' Returning True lets btnOK_Click set DialogResult to OK, which closes the
                        ' dialog.
                        bolRet = True
                    End If
                End Using

            ' 行更新
            Case EditMode.Edit
                ' 更新行のデータを格納する連想配列を作成
                Dim newrow As New Dictionary(Of String, Object)
                ' The OrderID comes from the grid row unchanged and is the key column passed to
                ' UpdateRow below. Each key is added only once, because Dictionary.Add throws on a
                ' duplicate.
                newrow.Add("OrderID", PRP_OrderRow.Cells("OrderID").Value)   ' 受注ID
                ' This branch mirrors the NewOrder branch field for field, but collects the values
                ' into a dictionary instead of a DataRow.
                newrow.Add("StatID", cboStat.SelectedValue)                  ' ステータス
                newrow.Add("OrderName", txtOrderName.Text)                   ' 品名

                ' ショップID
                If cboShop.SelectedIndex = -1 Then
                    newrow.Add("ShopID", 0)
                Else
                    newrow.Add("ShopID", cboShop.SelectedValue)
                End If

                ' 日付系
                ' [設定なし]以外は時刻部分を0にして格納
                ' 注文日
                If dtpOrder.Checked Then
                    newrow.Add("OrderDate", DateUtil.SetNullTime(dtpOrder.Value))
                Else
                    newrow.Add("OrderDate", DBNull.Value)
                End If
                ' 受付日
                If dtpReg.Checked Then
                    newrow.Add("RegDate", DateUtil.SetNullTime(dtpReg.Value))
                Else
                    newrow.Add("RegDate", DBNull.Value)
                End If
                ' 発送予定日
                If dtpShipping.Checked Then
                    newrow.Add("ShippingDate", DateUtil.SetNullTime(dtpShipping.Value))
                Else
                    newrow.Add("ShippingDate", DBNull.Value)
                End If
                ' 発送日
                If dtpShipped.Checked Then
                    newrow.Add("ShippedDate", DateUtil.SetNullTime(dtpShipped.Value))
                Else
                    newrow.Add("ShippedDate", DBNull.Value)
                End If
                ' 到着予定日
                If dtpArrival.Checked Then
                    newrow.Add("ArrivalDate", DateUtil.SetNullTime(dtpArrival.Value))
                Else
                    newrow.Add("ArrivalDate", DBNull.Value)
                End If

                ' 時間帯ID
                If cboTime.SelectedIndex = -1 Then
                    newrow.Add("TimeID", 0)
                Else
                    newrow.Add("TimeID", cboTime.SelectedValue)
                End If
                ' 配送業者ID
                If cboDeliverer.SelectedIndex = -1 Then
                    newrow.Add("DelivererID", 0)
                Else
                    newrow.Add("DelivererID", cboDeliverer.SelectedValue)
                End If
                ' 配送番号
                newrow.Add("DeliverNo", txtDeliverNo.Text.Trim)
                ' URL
                newrow.Add("ItemURL", txtURL.Text.Trim)
                ' 備考
                newrow.Add("Remark", txtRemark.Text)

                ' DB更新
                Using objDB As New XmlDb(".\Data", "Orders.xml", System.Text.Encoding.UTF8)
                    ' UpdateRow matches the stored row by OrderID. This branch writes only through
                    ' XmlDb and leaves frmMain.BaseData unchanged.
                    If objDB.UpdateRow(newrow, New String() {"OrderID"}, "", "", Nothing) = False Then
                        MsgBox("データの更新が失敗しました" + vbCrLf + objDB.Exception.Message, _
                               MsgBoxStyle.Exclamation, _
                               "更新エラー")
                        ' On failure the dialog stays open with the user's edits intact.
                        bolRet = False
                    Else
                        bolRet = True
                    End If

                End Using

            ' Any Mode value other than the two enum members saves nothing and returns the initial
            ' False.
            Case Else
                Return bolRet
        End Select

        ' The result is True only when SaveAll or UpdateRow reported success.
        Return bolRet
    End Function

End Class

' Edits one row of one of four master tables (shops, malls, delivery times, deliverers), chosen by
' the Master property, either as a new row or as an existing row. The caller sets Mode and Master
' before showing the form, because Load runs InitForm, which binds the selector and keeps only the
' tab for that table. Picking a row in cboData calls DispData, which reads that row from the
' table's XML file into the fields. The update button then either flags the row as deleted or
' validates and saves it. A successful save sets DialogResult to OK, which closes the dialog for
' the caller.
Imports System.Windows.Forms
Imports MOManager.XMLDatabase

Public Class frmMaster

    'Class-level Enum定義
    Friend Enum EditMode
        NewData
        Edit
    End Enum

    'Class-level変数定義
    Dim PRP_Mode As EditMode = EditMode.NewData
    ''' <summary>
    ''' Table name. It also names the file "&lt;name&gt;.xml" under .\Data and is the key into
    ''' dicDisp, dicTab and dicVal.
    ''' </summary>
    Dim PRP_Master As String = String.Empty
    Dim dicDisp As New Dictionary(Of String, String) From {{"Shops", "ShopName"}, {"Malls", "MallName"}, {"Times", "DispText"}, {"Deliverers", "DelivererName"}}
    ''' <summary>
    ''' Runs parallel to lstTime, so item i of the checked list has its TimeID at lstTimeIDs(i). It
    ''' is filled only when Master is "Deliverers".
    ''' </summary>
    Dim lstTimeIDs As New List(Of String)

    '---------------------------------------
    'プロパティの定義
    '---------------------------------------
    Friend WriteOnly Property Mode() As EditMode
        Set(ByVal value As EditMode)
            PRP_Mode = value
        End Set
    End Property
    ''' <summary>
    ''' Must be "Shops", "Malls", "Times" or "Deliverers" and must be set before the form loads.
    ''' InitForm looks it up in dictionaries, so any other value throws KeyNotFoundException.
    ''' </summary>
    Friend WriteOnly Property Master() As String
        Set(ByVal value As String)
            PRP_Master = value
        End Set
    End Property

    '---------------------------------------
    'フォームロード時の処理
    '---------------------------------------
    Private Sub frmMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '初期処理
        Call InitForm()

    End Sub
    '---------------------------------------
    'ヘルプ起動処理
    '---------------------------------------
    Private Sub lblHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblHelp.Click
        ' Opens that topic page inside the help file set on the HelpProvider.
        Help.ShowHelp(Me, hpvMaster.HelpNamespace, "w_master.html")

    End Sub

    '---------------------------------------
    'mode=Master_Edit時の対象データ選択チェック
    '---------------------------------------
    Private Sub cboData_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboData.SelectedIndexChanged

        ' The delete boxes only make sense for a row that exists, because DeleteData flags the row
        ' whose key is cboData.SelectedValue.
        If cboData.SelectedIndex = -1 Then
            chkDelShop.Enabled = False
            chkDelMall.Enabled = False
            chkDelTime.Enabled = False
            chkDelDeliverer.Enabled = False
        Else
            chkDelShop.Enabled = True
            chkDelMall.Enabled = True
            chkDelTime.Enabled = True
            chkDelDeliverer.Enabled = True
            Call DispData()
        End If

    End Sub

    '---------------------------------------
    '新規モール登録処理
    '---------------------------------------
    Private Sub btnNewMall_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewMall.Click

        ' Opens a second instance of this form to add a mall. On OK the form is set up again so
        ' cboMall offers the new mall, and the shop picked in 対象データ is picked again, so that
        ' 登録 still updates it.
        Dim frm As New frmMaster
        frm.Mode = EditMode.NewData
        frm.Master = "Malls"
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim intData As Integer = cboData.SelectedIndex
            Call InitForm()
            cboData.SelectedIndex = intData
        End If
        ' A form shown with ShowDialog is hidden, not disposed, when it closes, so it is released
        ' here.
        frm.Dispose()

    End Sub
    '---------------------------------------
    'モールの選択クリア
    '---------------------------------------
    Private Sub btnClearMall_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearMall.Click

        ' Set twice: under Mono the first -1 moves a bound list back to its first row.
        cboMall.SelectedIndex = -1
        cboMall.SelectedIndex = -1

    End Sub
    '---------------------------------------
    '更新ボタンクリック時の処理
    '---------------------------------------
    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        '削除しようとしている場合Confirm
        If chkDelShop.Checked OrElse chkDelMall.Checked OrElse chkDelTime.Checked OrElse chkDelDeliverer.Checked Then
            ' DefaultButton3 makes Cancel the default, so Enter does not delete. Yes deletes and
            ' Cancel stops. No goes to Case Else and falls through to the normal check and save
            ' below.
            Select Case MsgBox("このデータを削除してよろしいですか？", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "削除確認")
                Case MsgBoxResult.Yes
                    ' If DeleteData fails, it has already shown its error, and execution goes on
                    ' to the checks below.
                    If Me.DeleteData() Then
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                        Exit Sub
                    End If
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case Else '何もしない

            End Select
        End If

        ' For example, in Edit mode a user who types a new shop name without picking a row gets a
        ' new shop inserted, not an update.
        If PRP_Mode = EditMode.Edit AndAlso cboData.SelectedIndex = -1 Then
            PRP_Mode = EditMode.NewData
        End If

        ' Each function shows its own message on failure, so the form simply stays open when
        ' either returns False.
        If ValidationCheck() Then
            If SaveData() Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Exit Sub
            End If
        End If

    End Sub
    '---------------------------------------
    '初期処理
    '---------------------------------------
    Private Sub InitForm()

        'PRP_Modeによる初期処理
        If PRP_Mode = EditMode.NewData Then
            ' The selector is left unbound and disabled, so SelectedIndex stays -1 and the delete
            ' boxes stay disabled.
            cboData.Enabled = False
        Else
            'cboDataの設定
            cboData.DataSource = frmMain.BaseData.Tables(PRP_Master)
            ' ValueMember is the key column, so SelectedValue later gives the key for DispData,
            ' SaveData and DeleteData.
            cboData.DisplayMember = dicDisp(PRP_Master)
            cboData.ValueMember = dicVal(PRP_Master)
            ' Nothing counts as loaded until the user picks a row. That pick fires
            ' SelectedIndexChanged, which loads the fields. Set twice: under Mono the first -1
            ' moves a bound list back to its first row.
            cboData.SelectedIndex = -1
            cboData.SelectedIndex = -1
        End If

        '対象データによる初期処理
        'Tab表示制御
        Dim dicTab As New Dictionary(Of String, TabPage) From {{"Shops", tbpShop}, {"Malls", tbpMall}, {"Times", tbpTime}, {"Deliverers", tbpDeliverer}}
        ' The page is selected first: under Mono, removing the selected page leaves the one that is
        ' left hidden.
        TabControl1.SelectedTab = dicTab(PRP_Master)
        ' Removes the other three pages, so only the tab for the edited table is shown.
        For Each tbp As TabPage In dicTab.Values
            If Not dicTab(PRP_Master).Equals(tbp) Then
                TabControl1.TabPages.Remove(tbp)
            End If
        Next
        'cboMallの設定
        If PRP_Master.Equals("Shops") Then
            ' Bound to the shared Malls table, which SaveData extends on insert, so a mall added
            ' through btnNewMall shows up here.
            cboMall.DataSource = frmMain.BaseData.Tables("Malls")
            cboMall.DisplayMember = "MallName"
            cboMall.ValueMember = "MallID"
            cboMall.SelectedIndex = -1
        End If
        '時間のリストdeliverer
        If PRP_Master.Equals("Deliverers") Then
            lstTime.Items.Clear()
            ' Each Times row adds one item and one ID at the same position. For example, the third
            ' row's text becomes item 2 and its TimeID becomes lstTimeIDs(2).
            For Each drw As DataRow In frmMain.BaseData.Tables("Times").Rows
                lstTime.Items.Add(drw("DispText").ToString, False)
                lstTimeIDs.Add(drw("TimeID").ToString)
            Next
        End If

    End Sub

    '---------------------------------------
    'データの表示処理
    '---------------------------------------
    Private Sub DispData()

        ' Called both from the selection handler and when the form is set up again, so the
        ' no-selection case is checked here too.
        If cboData.SelectedIndex = -1 Then Exit Sub

        'XMLデータベースの処理
        Dim dtbData As New DataTable
        Dim drwData As DataRow
        ' Reads the row fresh from the file rather than from BaseData. The filter is "<key column>
        ' = <value>" with the value unquoted, for example "ShopID = 3".
        Using xdb As New XmlDb(".\Data", PRP_Master & ".xml", System.Text.Encoding.UTF8)

            'データの取得
            If xdb.SelectRows(dtbData, dicVal(PRP_Master) & " = " & cboData.SelectedValue.ToString, "", "", "", Nothing) AndAlso dtbData.Rows.Count = 1 Then
                drwData = dtbData.Rows(0)
            Else
                Exit Sub
            End If

        End Using

        'Tab比表示制御
        Select Case PRP_Master
            Case "Shops"
                txtShopName.Text = drwData("ShopName").ToString
                ' SaveData stores 0 here when no mall was chosen.
                cboMall.SelectedValue = drwData("MallID")
                txtShopURL.Text = drwData("ShopURL").ToString
                txtShopRemark.Text = drwData("Remark").ToString
            Case "Malls"
                txtMallName.Text = drwData("MallName").ToString
                txtMallURL.Text = drwData("MallURL").ToString
                txtMallRemark.Text = drwData("Remark").ToString
            Case "Times"
                txtTimeName.Text = drwData("DispText").ToString
                tmbStart.TimeStr = drwData("StartTime").ToString
                tmbEnd.TimeStr = drwData("EndTime").ToString
            Case "Deliverers"
                txtDelivererName.Text = drwData("DelivererName").ToString
                ' For example, a stored value of "1,3" checks the items whose IDs are "1" and "3".
                ' Contains compares whole elements, so "1" does not match "13".
                Dim arrTimeIDs As String() = Split(drwData("TimeID").ToString, ",")
                For idx As Integer = 0 To lstTime.Items.Count - 1
                    lstTime.SetItemChecked(idx, arrTimeIDs.Contains(lstTimeIDs(idx)))
                Next
                txtDelivererURL.Text = drwData("DelivererURL").ToString
                txtDelivererRemark.Text = drwData("Remark").ToString
        End Select

    End Sub
    '---------------------------------------
    '登録時の入力チェック
    '---------------------------------------
    Private Function ValidationCheck() As Boolean

        ' All failures are collected so that one message box lists them together.
        Dim blnRtn As Boolean = True
        Dim lstMsg As New List(Of String)
        Dim lstCtrl As New List(Of Control)
        Dim start_time As String
        Dim end_time As String

        Select Case PRP_Master
            Case "Shops"
                If txtShopName.Text.Trim.Equals(String.Empty) Then
                    blnRtn = False
                    lstMsg.Add("ショップ名が入力されていません")
                    lstCtrl.Add(txtShopName)
                End If
            Case "Malls"
                If txtMallName.Text.Trim.Equals(String.Empty) Then
                    blnRtn = False
                    lstMsg.Add("モール名が入力されていません")
                    lstCtrl.Add(txtMallName)
                End If
            Case "Times"
                If txtTimeName.Text.Trim.Equals(String.Empty) Then
                    blnRtn = False
                    lstMsg.Add("表示用文字列が入力されていません")
                    lstCtrl.Add(txtTimeName)
                End If
                start_time = tmbStart.TimeStr
                end_time = tmbEnd.TimeStr
                ' A time must be exactly four numeric characters. For example, "0930" passes,
                ' while "930" and "09:30" fail.
                If Not (start_time.Length = 4 AndAlso IsNumeric(start_time)) Then
                    blnRtn = False
                    lstMsg.Add("開始時刻の指定が不正です")
                    lstCtrl.Add(tmbStart)
                End If
                If Not (end_time.Length = 4 AndAlso IsNumeric(end_time)) Then
                    blnRtn = False
                    lstMsg.Add("終了時刻の指定が不正です")
                    lstCtrl.Add(tmbEnd)
                End If
            Case "Deliverers"
                If txtDelivererName.Text.Trim.Equals(String.Empty) Then
                    blnRtn = False
                    lstMsg.Add("業者名が入力されていません")
                    lstCtrl.Add(txtDelivererName)
                End If
        End Select

        If Not blnRtn Then
            MsgBox(String.Join(vbCrLf, lstMsg.ToArray), vbExclamation, "入力エラー")
            ' Focus goes to the first failing control, in the order the checks ran.
            lstCtrl(0).Focus()
        End If

        Return blnRtn
    End Function
    '---------------------------------------
    'データの登録処理
    '---------------------------------------
    Private Function SaveData() As Boolean

        Dim blnRtn As Boolean = False

        Select Case PRP_Mode
            Case EditMode.NewData

                '新規データの場合
                Dim drw As DataRow = frmMain.BaseData.Tables(PRP_Master).NewRow
                Dim nxtID As String
                nxtID = GetNextID(PRP_Master)

                Select Case PRP_Master
                    Case "Shops"
                        'データテーブル上に追加
                        drw("ShopID") = nxtID
                        drw("ShopName") = txtShopName.Text.Trim
                        ' No mall is stored as MallID 0, and DispData later assigns that 0 back to
                        ' cboMall.
                        If cboMall.SelectedIndex = -1 Then
                            drw("MallID") = 0
                        Else
                            drw("MallID") = cboMall.SelectedValue
                        End If
                        drw("ShopURL") = txtShopURL.Text.Trim
                        ' Remarks are stored as typed, while names and URLs are trimmed.
                        drw("Remark") = txtShopRemark.Text
                    Case "Malls"
                        'データテーブル上に追加
                        drw("MallID") = nxtID
                        drw("MallName") = txtMallName.Text.Trim
                        drw("MallURL") = txtMallURL.Text.Trim
                        drw("Remark") = txtMallRemark.Text
                    Case "Times"
                        'データテーブル上に追加
                        drw("TimeID") = nxtID
                        drw("DispText") = txtTimeName.Text.Trim
                        drw("StartTime") = tmbStart.TimeStr
                        drw("EndTime") = tmbEnd.TimeStr
                    Case "Deliverers"
                        'データテーブル上に追加
                        drw("DelivererID") = nxtID
                        drw("DelivererName") = txtDelivererName.Text.Trim
                        drw("TimeID") = MakeTimeIDList()
                        drw("DelivererURL") = txtDelivererURL.Text.Trim
                        drw("Remark") = txtDelivererRemark.Text
                End Select
                ' New rows always start as not deleted.
                drw("DelFlag") = False
                ' InsertRows appends the row to the file, so flagged rows stay there. Once it is saved,
                ' the row also goes into the shared in-memory table, from which frmEdit selects it.

                'XMLデータベースの処理
                Using xdb As New XmlDb(".\Data", PRP_Master & ".xml", System.Text.Encoding.UTF8)

                    'データの登録
                    If xdb.InsertRows(New DataRow() {drw}, "", "", Nothing) Then
                        ' If the file insert fails, the row made by NewRow is never added, so
                        ' BaseData stays unchanged.
                        frmMain.BaseData.Tables(PRP_Master).Rows.Add(drw)
                        blnRtn = True
                    Else
                        MsgBox("データの登録が失敗しました" & vbCrLf & xdb.Exception.Message, MsgBoxStyle.Exclamation, "登録エラー")
                        blnRtn = False
                    End If

                End Using

            Case EditMode.Edit

                '更新する値を定義
                Dim newValue As New Dictionary(Of String, Object)
                ' The key column and its value identify the row to update, and the same column
                ' name is passed to UpdateRow as the key. Saving an edit also writes DelFlag
                ' False.
                newValue.Add(dicVal(PRP_Master), cboData.SelectedValue)
                newValue.Add("DelFlag", False)

                Select Case PRP_Master
                    Case "Shops"
                        newValue.Add("ShopName", txtShopName.Text.Trim)
                        If cboMall.SelectedIndex = -1 Then
                            newValue.Add("MallID", 0)
                        Else
                            newValue.Add("MallID", cboMall.SelectedValue)
                        End If

                        newValue.Add("ShopURL", txtShopURL.Text.Trim)
                        newValue.Add("Remark", txtShopRemark.Text)
                    Case "Malls"
                        newValue.Add("MallName", txtMallName.Text.Trim)
                        newValue.Add("MallURL", txtMallURL.Text.Trim)
                        newValue.Add("Remark", txtMallRemark.Text)
                    Case "Times"
                        newValue.Add("DispText", txtTimeName.Text.Trim)
                        newValue.Add("StartTime", tmbStart.TimeStr)
                        newValue.Add("EndTime", tmbEnd.TimeStr)
                    Case "Deliverers"
                        newValue.Add("DelivererName", txtDelivererName.Text.Trim)
                        newValue.Add("TimeID", MakeTimeIDList())
                        newValue.Add("DelivererURL", txtDelivererURL.Text.Trim)
                        newValue.Add("Remark", txtDelivererRemark.Text)
                End Select

                'XMLデータベースの処理
                Using xdb As New XmlDb(".\Data", PRP_Master & ".xml", System.Text.Encoding.UTF8)

                    'データの更新
                    If xdb.UpdateRow(newValue, New String() {dicVal(PRP_Master)}, "", "", Nothing) Then
                        blnRtn = True
                    Else
                        MsgBox("データの更新が失敗しました" & vbCrLf & xdb.Exception.Message, MsgBoxStyle.Exclamation, "更新エラー")
                        blnRtn = False
                    End If

                End Using

            Case Else

        End Select

        Return blnRtn

    End Function

    '---------------------------------------
    'データの削除処理
    '---------------------------------------
    Private Function DeleteData() As Boolean

        Dim blnRtn As Boolean

        '更新する値を定義
        Dim newValue As New Dictionary(Of String, Object)
        ' Deletion only sets DelFlag to True on the keyed row in the file; the row itself stays
        ' there.
        newValue.Add(dicVal(PRP_Master), cboData.SelectedValue)
        newValue.Add("DelFlag", True)

        'XMLデータベースの処理
        Using xdb As New XmlDb(".\Data", PRP_Master & ".xml", System.Text.Encoding.UTF8)
            'データの更新
            If xdb.UpdateRow(newValue, New String() {dicVal(PRP_Master)}, "", "", Nothing) Then
                blnRtn = True
            Else
                MsgBox("データの削除が失敗しました" & vbCrLf & xdb.Exception.Message, MsgBoxStyle.Exclamation, "削除エラー")
                blnRtn = False
            End If
        End Using

        Return blnRtn

    End Function

    Private Function MakeTimeIDList() As String
        Dim ret As String = String.Empty
        Dim idx As Integer
        ' Builds the string that DispData later splits. For example, checked items 0 and 2 with
        ' IDs "1" and "3" give "1,3", and with nothing checked the result is an empty string.
        For Each idx In lstTime.CheckedIndices
            If Not ret.Equals(String.Empty) Then
                ret += ","
            End If
            ret += lstTimeIDs(idx)
        Next
        Return ret
    End Function
End Class

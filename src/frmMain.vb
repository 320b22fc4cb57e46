''' <summary>
''' Main window that lists orders: it reads six XML data files into the shared DataSet BaseData,
''' joins each order with its shop, mall, time slot, deliverer and status rows into one flat display
''' table, and binds that table to the grid with rows tinted by arrival date. ReadAllData has to run
''' before DispData, because DispData looks up the tables by name in BaseData and fails if any is
''' missing. Each grid row carries the context menu cmsRow. The index of the row under the pointer
''' is stored in ContextMenuRowID, and the edit, delete, copy and open-URL handlers all read that
''' index to find their row. When a dialog returns OK, the files are read again where the handler
''' asks for it and the grid is rebuilt.
''' </summary>
Public Class frmMain
    Inherits System.Windows.Forms.Form

    'データパス
    Friend Const CNS_DataPath As String = ".\Data"

    'データベースファイル
    Private TableFiles() As String = {"Orders.xml", "Shops.xml", "Malls.xml", "Deliverers.xml", "Times.xml", "Stats.xml"}

    'DataSet
    Friend BaseData As New DataSet

    'テーブルカラム
    Private ColLst As New Dictionary(Of String, Type) From {
            {"OrderID", GetType(Int32)},
            {"StatID", GetType(Int32)},
            {"OrderName", GetType(String)},
            {"StatName", GetType(String)},
            {"ShopID", GetType(Int32)},
            {"ShopName", GetType(String)},
            {"MallID", GetType(Int32)},
            {"MallName", GetType(String)},
            {"OrderDate", GetType(String)},
            {"RegDate", GetType(String)},
            {"ShippingDate", GetType(String)},
            {"ShippedDate", GetType(String)},
            {"ArrivalDate", GetType(String)},
            {"TimeID", GetType(Int32)},
            {"TimeName", GetType(String)},
            {"StartTime", GetType(String)},
            {"EndTime", GetType(String)},
            {"DelivererID", GetType(Int32)},
            {"DelivererName", GetType(String)},
            {"DeliverNo", GetType(String)},
            {"ItemURL", GetType(String)},
            {"Remark", GetType(String)}
        }

    'データグリッド行インデックス保持
    Private ContextMenuRowID As Integer = -1

    'ステータス表示状態
    Private ExpandStat As Boolean = True

    ''' <summary>
    ''' ロード時処理
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '位置・サイズを設定
        Me.Location = My.Settings.Location
        ' FormClosed writes the restored location and size back only when the window closes in the
        ' Normal state, so closing while maximised or minimised keeps the bounds saved earlier.
        Me.Size = My.Settings.Size

        'データを読み込む
        If Me.ReadAllData = False Then
            ' ReadAllData has already shown its own error, so a failed read only closes the
            ' window; Exit Sub keeps DispData from running against a DataSet that may lack some
            ' tables.
            Me.Close()
            Exit Sub
        End If

        'データを表示する
        If Me.DispData = False Then
            ' DispData also reports its own error before returning False, so the form closes
            ' without a second message.
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' フォームクロース時処理
    ''' </summary>
    Private Sub frmMain_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        '位置・サイズを保存
        If Me.WindowState = FormWindowState.Normal Then
            ' Both values are copied only in the Normal state, so a maximised or minimised window
            ' does not overwrite the stored bounds with the bounds of that state.
            My.Settings.Location = Me.Location
            My.Settings.Size = Me.Size
        End If
    End Sub

    ''' <summary>
    ''' 行コンテキストメニュー表示直前処理
    ''' </summary>
    Private Sub dgvMain_RowContextMenuStripNeeded(sender As Object, e As DataGridViewRowContextMenuStripNeededEventArgs) Handles dgvMain.RowContextMenuStripNeeded
        'インデックスを保持
        Me.ContextMenuRowID = e.RowIndex
    End Sub

    ''' <summary>
    ''' 行追加処理完了時
    ''' </summary>
    Private Sub dgvMain_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles dgvMain.RowsAdded
        ' e.RowIndex is the first new row and e.RowCount is how many rows were added, so the loop
        ' covers RowIndex through RowIndex+RowCount-1. For example, RowIndex 3 with RowCount 2
        ' sets rows 3 and 4. Each row gets cmsRow, whose item handlers depend on the
        ' ContextMenuRowID stored when the menu opens.
        For RowID As Integer = e.RowIndex To e.RowIndex + e.RowCount - 1
            'コンテキストメニューを設定
            Me.dgvMain.Rows(RowID).ContextMenuStrip = Me.cmsRow
        Next
    End Sub

    ''' <summary>
    ''' メニュースクリック時処理
    ''' </summary>
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        '新規モードを設定
        frmEdit.Mode = frmEdit.EditMode.NewOrder
        ' Mode is set before the dialog opens so that it starts as a new order; on OK only the
        ' grid is rebuilt from BaseData, and the form is disposed whatever the dialog returned.
        If frmEdit.ShowDialog() = DialogResult.OK Then
            Call Me.DispData()
        End If
        frmEdit.Dispose()
    End Sub

    ''' <summary>
    ''' ステータス展開ボタンクリック時処理
    ''' </summary>
    Private Sub btnExpand_Click(sender As Object, e As EventArgs) Handles btnExpand.Click
        ' ExpandStat starts True, so the first click hides these six detail columns, the next
        ' click shows them again, and the flag flips on each click. The names must match DispTable
        ' columns built from ColLst; otherwise Columns(name) gives Nothing and setting Visible
        ' throws.
        If Me.ExpandStat = True Then
            Me.dgvMain.Columns("MallName").Visible = False
            Me.dgvMain.Columns("OrderDate").Visible = False
            Me.dgvMain.Columns("RegDate").Visible = False
            Me.dgvMain.Columns("ShippingDate").Visible = False
            Me.dgvMain.Columns("TimeName").Visible = False
            Me.dgvMain.Columns("DeliverNo").Visible = False
            Me.ExpandStat = False
        Else
            Me.dgvMain.Columns("MallName").Visible = True
            Me.dgvMain.Columns("OrderDate").Visible = True
            Me.dgvMain.Columns("RegDate").Visible = True
            Me.dgvMain.Columns("ShippingDate").Visible = True
            Me.dgvMain.Columns("TimeName").Visible = True
            Me.dgvMain.Columns("DeliverNo").Visible = True
            Me.ExpandStat = True
        End If
    End Sub

    ''' <summary>
    ''' メニュースクリック時処理
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        'データを表示
        Call Me.DispData()
    End Sub

    ''' <summary>
    ''' メニュースクリック時処理
    ''' </summary>
    Private Sub mniMaster_Click(sender As Object, e As EventArgs) Handles mniShop.Click, mniMall.Click, mniTime.Click, mniDeliverer.Click
        'フォームを生成
        Dim frm As New frmMaster

        '編集モードを設定
        frm.Mode = frmMaster.EditMode.Edit

        'フォームオープン
        Select Case True
            ' Select Case True runs the first Case whose expression is True, so the menu item that
            ' raised the event chooses which master frmMaster edits; the four strings match the
            ' Shops, Malls, Times and Deliverers files in TableFiles.
            Case sender.Equals(mniShop)
                frm.Master = "Shops"
            Case sender.Equals(mniMall)
                frm.Master = "Malls"
            Case sender.Equals(mniTime)
                frm.Master = "Times"
            Case sender.Equals(mniDeliverer)
                frm.Master = "Deliverers"
        End Select

        ' On OK both steps run, because master rows are joined into every order by DispData, and a
        ' master change shows in the grid only after ReadAllData replaces the tables in BaseData.
        If frm.ShowDialog() = DialogResult.OK Then
            'データを読み込む
            Call Me.ReadAllData()

            'データを表示
            Call Me.DispData()
        End If

        '破棄
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' ヘルプボタンクリック時処理
    ''' </summary>
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        'ヘルプを表示
        Help.ShowHelp(Me, Me.hpvMain.HelpNamespace, "w_main.html")
    End Sub

    ''' <summary>
    ''' コンテキストメニュークリック時処理
    ''' </summary>
    Private Sub mniEdit_Click(sender As Object, e As EventArgs) Handles mniEdit.Click
        '編集モードを設定
        frmEdit.Mode = frmEdit.EditMode.Edit

        '対象行のデータを設定
        frmEdit.OrderRow = Me.dgvMain.Rows(Me.ContextMenuRowID)

        ' ContextMenuRowID is the grid row under the pointer when the menu opened, and that
        ' DataGridViewRow is handed to the dialog as OrderRow; on OK the files are read again and
        ' the grid is rebuilt.
        If frmEdit.ShowDialog() = DialogResult.OK Then
            'データを読み込む
            Me.ReadAllData()

            'データを表示
            Call Me.DispData()
        End If
        frmEdit.Dispose()
    End Sub

    ''' <summary>
    ''' コンテキストメニュークリック時処理
    ''' </summary>
    Private Sub mniDelete_Click(sender As Object, e As EventArgs) Handles mniDelete.Click
        'データグリッドから削除対象のキーを取得
        Dim OrdID As String = Me.dgvMain.Rows(Me.ContextMenuRowID).Cells("OrderID").Value.ToString
        ' The keys are read as text from the bound grid row. The grid shows a sorted copy made in
        ' DispData, so grid positions do not match row positions in BaseData's Orders table, and
        ' the source row has to be found by OrderID.
        Dim OrdName As String = Me.dgvMain.Rows(Me.ContextMenuRowID).Cells("OrderName").Value.ToString

        ' Nothing is removed or saved unless the user answers Yes.
        If MsgBox(OrdName & "を削除しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "確認") = MsgBoxResult.Yes Then
            'データテーブルを検索
            For Each DatRow As DataRow In Me.BaseData.Tables("Orders").Rows
                ' Exit For is needed because removing a row from the collection being enumerated
                ' would make the next iteration throw.
                If DatRow("OrderID").ToString.Equals(OrdID) Then
                    'データ行を削除
                    Me.BaseData.Tables("Orders").Rows.Remove(DatRow)
                    Exit For
                End If
            Next

            'XMLファイルを保存
            Using db As New MOManager.XMLDatabase.XmlDb(CNS_DataPath, "Orders.xml", System.Text.Encoding.UTF8)
                ' SaveAll writes the whole in-memory Orders table to the file, so this table has
                ' to hold every order, not a filtered subset. If it fails, the data are read again,
                ' so the order is listed as the file still holds it.
                If db.SaveAll(Me.BaseData.Tables("Orders"), "", "", Nothing) = False Then
                    Call Me.ShowError("データの削除が失敗しました" & vbCrLf & db.Exception.Message)
                    Call Me.ReadAllData()
                End If
                ' DispData also runs after a successful save, so the removed order drops out of
                ' the grid, which is rebuilt from the in-memory tables.
                Call Me.DispData()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' コンテキストメニュークリック時処理
    ''' </summary>
    Private Sub mniCopy_Click(sender As Object, e As EventArgs) Handles mniCopyNo.Click, mniCopyOrderURL.Click, mniCopyShopURL.Click, mniCopyMallURL.Click, mniCopyDelivererURL.Click
        ' Every handled event comes from a ToolStripMenuItem. Its Name chooses the file and
        ' columns below, and its Text is put into the error messages.
        Dim MenuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim Data As String = String.Empty
        Dim XmlFileName As String = String.Empty
        Dim ColName As String = String.Empty
        Dim KeyColName As String = String.Empty

        'メニュー名取得
        Dim MenuText As String = MenuItem.Text

        ' Each case names the XML file to query, the column whose value is copied and the key
        ' column, whose value is read from the grid cell of the same name. For example,
        ' mniCopyShopURL takes ShopID from the grid row and looks up ShopURL in Shops.xml.
        Select Case MenuItem.Name
            Case "mniCopyNo"
                XmlFileName = "Orders.xml"
                ColName = "DeliverNo"
                KeyColName = "OrderID"
            Case "mniCopyOrderURL"
                XmlFileName = "Orders.xml"
                ColName = "ItemURL"
                KeyColName = "OrderID"
            Case "mniCopyShopURL"
                XmlFileName = "Shops.xml"
                ColName = "ShopURL"
                KeyColName = "ShopID"
            Case "mniCopyMallURL"
                XmlFileName = "Malls.xml"
                ColName = "MallURL"
                KeyColName = "MallID"
            Case "mniCopyDelivererURL"
                XmlFileName = "Deliverers.xml"
                ColName = "DelivererURL"
                KeyColName = "DelivererID"
        End Select

        'データベースオブジェクト生成
        Using db As New XMLDatabase.XmlDb(CNS_DataPath, XmlFileName, System.Text.Encoding.UTF8)
            'XMLファイルから値を取得
            If db.SelectValue(Data, ColName, KeyColName & " = " & Me.dgvMain.Rows(Me.ContextMenuRowID).Cells(KeyColName).Value.ToString, "", "", "", Nothing) = False Then
                ' The filter is built as text, e.g. "OrderID = 12" for a row whose OrderID cell
                ' holds 12, and Data is then used as the found value; on False the method stops
                ' before touching the clipboard.
                Call Me.ShowError(MenuText & "の取得が失敗しました")
                Exit Sub
            End If
        End Using

        ' Trim makes a value of only spaces count as unset, so the clipboard keeps its old content
        ' in that case.
        If Trim(Data).Equals(String.Empty) Then
            Call Me.ShowError(MenuText & "は設定されていません")
            Exit Sub
        End If

        'クリップボード初期化
        Clipboard.Clear()
        '値をクリップボードにコピー
        Clipboard.SetText(Data)
    End Sub

    ''' <summary>
    ''' コンテキストメニュークリック時処理
    ''' </summary>
    Private Sub mniOpenURL_Click(sender As Object, e As EventArgs) Handles mniOpenOrderURL.Click, mniOpenShopURL.Click, mniOpenMallURL.Click, mniOpenDelivererURL.Click
        Dim XmlFileName As String = String.Empty
        Dim ColName As String = String.Empty
        Dim KeyColName As String = String.Empty
        Dim URLData As String = String.Empty

        ' Same file and column mapping as the copy handler, without the delivery number, which is
        ' not a URL.
        Select Case CType(sender, ToolStripMenuItem).Name
            Case "mniOpenOrderURL"
                XmlFileName = "Orders.xml"
                ColName = "ItemURL"
                KeyColName = "OrderID"
            Case "mniOpenShopURL"
                XmlFileName = "Shops.xml"
                ColName = "ShopURL"
                KeyColName = "ShopID"
            Case "mniOpenMallURL"
                XmlFileName = "Malls.xml"
                ColName = "MallURL"
                KeyColName = "MallID"
            Case "mniOpenDelivererURL"
                XmlFileName = "Deliverers.xml"
                ColName = "DelivererURL"
                KeyColName = "DelivererID"
        End Select

        'データグリッドから対象商品のURLとデータ行キーを取得
        Using db As New MOManager.XMLDatabase.XmlDb(CNS_DataPath, XmlFileName, System.Text.Encoding.UTF8)
            ' The key value comes from the row under the context menu, e.g. "MallID = 3" for a row
            ' whose MallID cell holds 3; on failure no browser is started.
            If db.SelectValue(URLData, ColName, KeyColName & " = " & Me.dgvMain.Rows(Me.ContextMenuRowID).Cells(KeyColName).Value.ToString, "", "", "", Nothing) = False Then
                Call Me.ShowError("URLの取得が失敗しました")
                Exit Sub
            End If
        End Using

        ' A blank or whitespace-only URL is reported instead of being passed to Process.Start.
        If Trim(URLData).Equals(String.Empty) Then
            Call Me.ShowError("URLは設定されていません")
            Exit Sub
        End If

        'ブラウザを起動
        Try
            ' The string is handed to the shell, which opens it with the associated program. Any
            ' exception, such as one for a malformed address, is shown as a message and does not
            ' end the program.
            System.Diagnostics.Process.Start(URLData)
        Catch ex As Exception
            Call Me.ShowError("URLオープンエラー" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' データ読み込み処理
    ''' </summary>
    Private Function ReadAllData() As Boolean
        ' A False from any XmlDb call is turned into an exception, so every failure reaches the
        ' single Catch, and one bad file makes the whole read return False.
        Try
            'データセットを初期化
            Me.BaseData.Tables.Clear()

            ' Tables.Clear before this loop makes a repeat call replace the tables rather than add
            ' duplicates; if a later file fails, BaseData keeps only the tables added before it.
            For Each TableFile As String In Me.TableFiles
                'XMLデータファイル名をセット
                Using db As New XMLDatabase.XmlDb(CNS_DataPath, TableFile, System.Text.Encoding.UTF8)
                    'データテーブル生成
                    Dim tmpTable As New DataTable
                    Select Case TableFile
                        ' Orders and Stats are loaded whole, with no DelFlag filter.
                        Case "Orders.xml", "Stats.xml"
                            'XMLデータロード
                            If db.SelectAll(tmpTable, "", "", Nothing) = False Then Throw New Exception(db.Exception.Message)
                            'データセットへテーブルを追加
                            Me.BaseData.Tables.Add(tmpTable)
                        ' The other masters keep only rows whose DelFlag is False, so a flagged
                        ' shop, mall, deliverer or time slot drops out, and orders pointing to it
                        ' show blank names in DispData.
                        Case Else
                            'XMLデータロード
                            If db.SelectRows(tmpTable, "DelFlag = False", "", "", "", Nothing) = False Then Throw New Exception(db.Exception.Message)
                            ' DefaultView.ToTable copies the rows in view order, so Times enters
                            ' the DataSet already sorted by StartTime, then EndTime; with
                            ' four-digit HHmm strings, "1800"–"2000" comes before "1800"–"2100".
                            If TableFile.Equals("Times.xml") Then
                                '時間マスタは時間順に並び替える
                                tmpTable.DefaultView.Sort = "StartTime ASC, EndTime ASC"
                                'データセットへテーブルを追加
                                Me.BaseData.Tables.Add(tmpTable.DefaultView.ToTable)
                            Else
                                'データセットへテーブルを追加
                                Me.BaseData.Tables.Add(tmpTable)
                            End If
                    End Select
                End Using
            Next
            Return True
        Catch ex As Exception
            ' The error is shown here, so callers only check the Boolean.
            Call Me.ShowError("データの読込が失敗しました" & vbCrLf & ex.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' データ表示処理
    ''' </summary>
    Private Function DispData() As Boolean
        ' A fresh DispTable is built on each call, with column names and types from ColLst; the
        ' date columns are String so they can hold the text made by DateToStr.
        Dim DispTable As New DataTable
        Dim s As String

        Dim OrderTable As DataTable, ShopTable As DataTable, MallTable As DataTable, DelivererTable As DataTable, TimeTable As DataTable
        Dim odr As DataRow, shp As DataRow, mall As DataRow, stat As DataRow, tm As DataRow, dlv As DataRow

        'テーブル生成
        For Each s In Me.ColLst.Keys
            DispTable.Columns.Add(s, Me.ColLst(s))
        Next

        Try
            OrderTable = Me.BaseData.Tables("Orders")
            ' Each primary key is set again on every call because ReadAllData replaces the tables,
            ' and the keys are what make Rows.Find below work. Setting a key throws if a table
            ' holds duplicate or null IDs, which sends DispData to its Catch.
            OrderTable.PrimaryKey = New DataColumn() {OrderTable.Columns("OrderID")}

            ShopTable = Me.BaseData.Tables("Shops")
            ShopTable.PrimaryKey = New DataColumn() {ShopTable.Columns("ShopID")}

            MallTable = Me.BaseData.Tables("Malls")
            MallTable.PrimaryKey = New DataColumn() {MallTable.Columns("MallID")}

            DelivererTable = Me.BaseData.Tables("Deliverers")
            DelivererTable.PrimaryKey = New DataColumn() {DelivererTable.Columns("DelivererID")}

            TimeTable = Me.BaseData.Tables("Times")
            TimeTable.PrimaryKey = New DataColumn() {TimeTable.Columns("TimeID")}

            Dim StatTable As DataTable = Me.BaseData.Tables("Stats")
            StatTable.PrimaryKey = New DataColumn() {StatTable.Columns("StatID")}

            ' Each order is joined by key lookups. Find returns Nothing when no row matches, for
            ' example for a shop left out by the DelFlag filter.
            For Each odr In OrderTable.Rows
                shp = ShopTable.Rows.Find(odr("ShopID").ToString)
                ' mall is reset for every order, so when the shop is missing no mall from an
                ' earlier order is carried over and the mall lookup is skipped.
                mall = Nothing
                If shp IsNot Nothing Then
                    ' The mall is reached through the shop's MallID because order rows carry no
                    ' mall key.
                    mall = MallTable.Rows.Find(shp("MallID").ToString)
                End If
                dlv = DelivererTable.Rows.Find(odr("DelivererID").ToString)
                tm = TimeTable.Rows.Find(odr("TimeID").ToString)
                stat = StatTable.Rows.Find(odr("StatID").ToString)

                'データ行生成
                Dim dr As DataRow = DispTable.NewRow
                dr("OrderID") = odr("OrderID")
                dr("StatID") = odr("StatID")
                dr("OrderName") = odr("OrderName")
                ' ParseNull turns a missing lookup row into DBNull, so an order whose status,
                ' shop, mall, time slot or deliverer is not found shows empty cells instead of
                ' throwing.
                dr("StatName") = Me.ParseNull(stat, "DispText")
                dr("ShopID") = odr("ShopID")
                dr("ShopName") = Me.ParseNull(shp, "ShopName")
                dr("MallID") = Me.ParseNull(shp, "MallID")
                dr("MallName") = Me.ParseNull(mall, "MallName")
                ' Dates become fixed-width yyyy/MM/dd text, so sorting these columns as text
                ' matches date order, and empty strings from null dates come last in the
                ' descending sort below.
                dr("OrderDate") = DateToStr(odr("OrderDate"))
                dr("RegDate") = DateToStr(odr("RegDate"))
                dr("ShippingDate") = DateToStr(odr("ShippingDate"))
                dr("ShippedDate") = DateToStr(odr("ShippedDate"))
                dr("ArrivalDate") = DateToStr(odr("ArrivalDate"))
                dr("TimeID") = odr("TimeID")
                dr("TimeName") = Me.ParseNull(tm, "DispText")
                ' The slot's start and end are copied into the row so SetRowColor can compare them
                ' with the current time.
                dr("StartTime") = Me.ParseNull(tm, "StartTime")
                dr("EndTime") = Me.ParseNull(tm, "EndTime")
                dr("DelivererID") = odr("DelivererID")
                dr("DelivererName") = Me.ParseNull(dlv, "DelivererName")
                dr("DeliverNo") = odr("DeliverNo")
                dr("ItemURL") = odr("ItemURL")
                dr("Remark") = odr("Remark")
                'データテーブルへ追加
                DispTable.Rows.Add(dr)
            Next

            'ステータス、到着予定日、発送済日、発送予定日の逆順に並び替え
            DispTable.DefaultView.Sort = "StatID DESC,ArrivalDate DESC,ShippedDate DESC,ShippingDate DESC"
            ' Higher StatID comes first, then later arrival, shipped and shipping dates break
            ' ties. ToTable binds a sorted copy, so grid row positions follow this order, not the
            ' Orders table.
            Me.dgvMain.DataSource = DispTable.DefaultView.ToTable

            'カラー設定
            Call Me.SetRowColor()
            ' SetRowColor runs only after binding because it reads the grid rows' cells.
            Return True
        Catch ex As Exception
            Call Me.ShowError("データの表示処理が失敗しました" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' 行色設定
    ''' </summary>
    Private Sub SetRowColor()
        ' Dates are compared as yyyyMMdd integers: year, month and day run from most to least
        ' significant, so a later day always gives a larger number.
        Dim TodayValue As Integer = Integer.Parse(Today.ToString("yyyyMMdd"))

        For Each row As DataGridViewRow In Me.dgvMain.Rows
            Dim ArrivalDate As String = row.Cells("ArrivalDate").Value.ToString.Replace("/", "")
            ' ArrivalDate holds DateToStr output, so removing the slashes leaves either eight
            ' digits or an empty string, and empty means the order has no arrival date.
            If ArrivalDate.Trim.Equals(String.Empty) Then
                '空の時白
                row.DefaultCellStyle.BackColor = Color.White
                row.DefaultCellStyle.ForeColor = SystemColors.ControlText
                row.DefaultCellStyle.SelectionBackColor = Color.LightSteelBlue
                row.DefaultCellStyle.SelectionForeColor = SystemColors.ControlText
            Else
                Dim ArrivalDateValue As Integer = Integer.Parse(ArrivalDate)
                ' Three cases follow: arrival today, arrival in the past, and arrival in the
                ' future.
                If TodayValue = ArrivalDateValue Then
                    '当日
                    Dim StartTime As String = row.Cells("StartTime").Value.ToString
                    Dim EndTime As String = row.Cells("EndTime").Value.ToString
                    ' The current time as an HHmm integer, e.g. 14:35 gives 1435, in the same form
                    ' as the slot strings.
                    Dim TimeValue As Integer = Integer.Parse(Now.ToString("HHmm"))

                    ' Both bounds must be non-empty, because a missing time slot leaves DBNull,
                    ' whose text is empty, and AndAlso stops before Parse sees it. The window
                    ' includes the start and excludes the end: with 1200 and 1400 the row is red
                    ' from 12:00 through 13:59 and yellow from 14:00.
                    If Not StartTime.Equals(String.Empty) AndAlso Not EndTime.Equals(String.Empty) AndAlso ((Integer.Parse(StartTime) <= TimeValue) And (TimeValue < Integer.Parse(EndTime))) Then
                        '指定時間中ならば赤
                        row.DefaultCellStyle.BackColor = Color.LightCoral
                        row.DefaultCellStyle.ForeColor = SystemColors.ControlText
                        row.DefaultCellStyle.SelectionBackColor = Color.Tomato
                        row.DefaultCellStyle.SelectionForeColor = SystemColors.ControlText
                    Else
                        '時間指定なしまたは時間外ならば黄
                        row.DefaultCellStyle.BackColor = Color.Gold
                        row.DefaultCellStyle.ForeColor = SystemColors.ControlText
                        row.DefaultCellStyle.SelectionBackColor = Color.Yellow
                        row.DefaultCellStyle.SelectionForeColor = SystemColors.ControlText
                    End If
                ElseIf TodayValue > ArrivalDateValue Then
                    '過去
                    row.DefaultCellStyle.BackColor = Color.LightGray
                    ' Past arrivals are grey; future arrivals, below, get the same white style as
                    ' rows with no date.
                    row.DefaultCellStyle.ForeColor = SystemColors.ControlText
                    row.DefaultCellStyle.SelectionBackColor = Color.Gray
                    row.DefaultCellStyle.SelectionForeColor = SystemColors.ControlText
                Else
                    '未来
                    row.DefaultCellStyle.BackColor = Color.White
                    row.DefaultCellStyle.ForeColor = SystemColors.ControlText
                    row.DefaultCellStyle.SelectionBackColor = Color.LightSteelBlue
                    row.DefaultCellStyle.SelectionForeColor = SystemColors.ControlText
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' 日付変換
    ''' </summary>
    Private Function DateToStr(ByVal Value As Object) As String
        ' DBNull and Nothing become empty text, so missing dates show blank; any other value goes
        ' through CDate and is formatted as yyyy/MM/dd.
        If IsDBNull(Value) OrElse (Value Is Nothing) Then Return String.Empty
        Return CDate(Value).ToString("yyyy/MM/dd")
    End Function

    ''' <summary>
    ''' Nothingチェック及びDBNull変換
    ''' </summary>
    Private Function ParseNull(ByVal Row As DataRow, ByVal Key As String) As Object
        ' A missing lookup row yields DBNull, so DispData stores a null cell instead of failing; a
        ' Key that is not a column of Row still throws.
        If Row Is Nothing Then Return DBNull.Value
        Return Row.Item(Key)
    End Function

    ''' <summary>
    ''' 警告メッセージ表示
    ''' </summary>
    Private Sub ShowError(ByVal Msg As String)
        ' Every error in this form is shown through this one dialog with the same icon and title.
        MsgBox(Msg, MsgBoxStyle.Exclamation, "エラー")
    End Sub

    ''' <summary>
    ''' 空データの作成（運用開始時のみ使用）
    ''' </summary>
    Private Sub MakeBlankData()
        ' Writes an empty table with its schema to each of the six files; here the order date
        ' columns are Date, which is why DispData passes them through DateToStr.
        Dim dt As DataTable
        Dim col As String, colLst As Dictionary(Of String, Type)

        '注文マスタ
        dt = New DataTable("Orders")
        ' A new Dictionary for each table, so each file gets only its own columns.
        colLst = New Dictionary(Of String, Type)
        colLst.Add("OrderID", GetType(Int32))
        colLst.Add("StatID", GetType(Int32))
        colLst.Add("OrderName", GetType(String))
        colLst.Add("ShopID", GetType(Int32))
        colLst.Add("OrderDate", GetType(Date))
        colLst.Add("RegDate", GetType(Date))
        colLst.Add("ShippingDate", GetType(Date))
        colLst.Add("ShippedDate", GetType(Date))
        colLst.Add("ArrivalDate", GetType(Date))
        colLst.Add("TimeID", GetType(Int32))
        colLst.Add("DelivererID", GetType(Int32))
        colLst.Add("DeliverNo", GetType(String))
        colLst.Add("ItemURL", GetType(String))
        colLst.Add("Remark", GetType(String))

        For Each col In colLst.Keys
            dt.Columns.Add(col, colLst(col))
        Next

        Using db As New XMLDatabase.XmlDb(CNS_DataPath, "Orders.xml", System.Text.Encoding.UTF8)
            Call db.SaveAll(dt, "", "", Nothing)
        End Using

        'ショップマスタ
        dt = New DataTable("Shops")
        colLst = New Dictionary(Of String, Type)
        colLst.Add("ShopID", GetType(Int32))
        colLst.Add("ShopName", GetType(String))
        colLst.Add("MallID", GetType(Int32))
        colLst.Add("ShopURL", GetType(String))
        colLst.Add("Remark", GetType(String))
        colLst.Add("DelFlag", GetType(Boolean))

        For Each col In colLst.Keys
            dt.Columns.Add(col, colLst(col))
        Next

        Using db As New XMLDatabase.XmlDb(CNS_DataPath, "Shops.xml", System.Text.Encoding.UTF8)
            Call db.SaveAll(dt, "", "", Nothing)
        End Using

        'モールマスタ
        dt = New DataTable("Malls")
        colLst = New Dictionary(Of String, Type)
        colLst.Add("MallID", GetType(Int32))
        colLst.Add("MallName", GetType(String))
        colLst.Add("MallURL", GetType(String))
        colLst.Add("Remark", GetType(String))
        colLst.Add("DelFlag", GetType(Boolean))

        For Each col In colLst.Keys
            dt.Columns.Add(col, colLst(col))
        Next

        Using db As New XMLDatabase.XmlDb(CNS_DataPath, "Malls.xml", System.Text.Encoding.UTF8)
            Call db.SaveAll(dt, "", "", Nothing)
        End Using

        '配送業者マスタ
        dt = New DataTable("Deliverers")
        colLst = New Dictionary(Of String, Type)
        colLst.Add("DelivererID", GetType(Int32))
        colLst.Add("DelivererName", GetType(String))
        ' A deliverer's TimeID is String so one row can hold a comma-separated list of time slot
        ' IDs, as the sample data does.
        colLst.Add("TimeID", GetType(String))
        colLst.Add("DelivererURL", GetType(String))
        colLst.Add("Remark", GetType(String))
        colLst.Add("DelFlag", GetType(Boolean))

        For Each col In colLst.Keys
            dt.Columns.Add(col, colLst(col))
        Next

        Using db As New XMLDatabase.XmlDb(CNS_DataPath, "Deliverers.xml", System.Text.Encoding.UTF8)
            Call db.SaveAll(dt, "", "", Nothing)
        End Using

        '指定時間帯マスタ
        dt = New DataTable("Times")
        colLst = New Dictionary(Of String, Type)
        colLst.Add("TimeID", GetType(Int32))
        colLst.Add("DispText", GetType(String))
        colLst.Add("StartTime", GetType(String))
        colLst.Add("EndTime", GetType(String))
        colLst.Add("DelFlag", GetType(Boolean))

        For Each col In colLst.Keys
            dt.Columns.Add(col, colLst(col))
        Next

        Using db As New XMLDatabase.XmlDb(CNS_DataPath, "Times.xml", System.Text.Encoding.UTF8)
            Call db.SaveAll(dt, "", "", Nothing)
        End Using

        'ステータスマスタ
        dt = New DataTable("Stats")
        colLst = New Dictionary(Of String, Type)
        colLst.Add("StatID", GetType(Int32))
        colLst.Add("DispText", GetType(String))
        For Each col In colLst.Keys
            dt.Columns.Add(col, colLst(col))
        Next

        Using db As New XMLDatabase.XmlDb(CNS_DataPath, "Stats.xml", System.Text.Encoding.UTF8)
            Call db.SaveAll(dt, "", "", Nothing)
        End Using
    End Sub

    ''' <summary>
    ''' サンプルデータ作成処理
    ''' </summary>
    Private Sub MakeSampleData()
        '注文データ作成
        Dim OrderTable As DataTable = Me.BaseData.Tables("Orders")
        ' Rows are added to the tables already in BaseData, so ReadAllData must have run first. If
        ' DispData has set primary keys and a row with the same ID already exists, Rows.Add
        ' throws.
        Dim ShopTable As DataTable = Me.BaseData.Tables("Shops")
        Dim MallTable As DataTable = Me.BaseData.Tables("Malls")
        Dim DelivererTable As DataTable = Me.BaseData.Tables("Deliverers")
        Dim TimeTable As DataTable = Me.BaseData.Tables("Times")
        Dim StatTable As DataTable = Me.BaseData.Tables("Stats")
        Dim dr As DataRow

        dr = OrderTable.NewRow
        dr("OrderID") = 1
        dr("StatID") = 4
        dr("OrderName") = "季刊 乃木坂 2015夏"
        dr("ShopID") = 1
        dr("OrderDate") = New DateTime(2015, 5, 18)
        dr("RegDate") = New DateTime(2015, 5, 18)
        dr("ShippingDate") = New DateTime(2015, 5, 28)
        dr("ShippedDate") = New DateTime(2015, 5, 29)
        ' With no arrival date, this order takes the white style in SetRowColor.
        dr("ArrivalDate") = DBNull.Value
        dr("TimeID") = 1
        dr("DelivererID") = 1
        dr("ItemURL") = String.Empty
        dr("Remark") = String.Empty
        OrderTable.Rows.Add(dr)

        Using db As New XMLDatabase.XmlDb(CNS_DataPath, "Orders.xml", System.Text.Encoding.UTF8)
            db.SaveAll(OrderTable, "", "", Nothing)
        End Using

        dr = ShopTable.NewRow
        dr("ShopID") = 1
        dr("ShopName") = "Amazon"
        ' MallID 0 is matched by the blank mall row added below, so DispData finds a mall for this
        ' shop and shows an empty mall name.
        dr("MallID") = 0
        dr("ShopURL") = "http://www.amazon.co.jp"
        dr("Remark") = String.Empty
        dr("DelFlag") = False
        ShopTable.Rows.Add(dr)

        Using db As New XMLDatabase.XmlDb(CNS_DataPath, "Shops.xml", System.Text.Encoding.UTF8)
            db.SaveAll(ShopTable, "", "", Nothing)
        End Using

        dr = MallTable.NewRow
        dr("MallID") = 0
        dr("MallName") = String.Empty
        dr("MallURL") = String.Empty
        dr("Remark") = String.Empty
        dr("DelFlag") = False
        MallTable.Rows.Add(dr)

        Using db As New XMLDatabase.XmlDb(CNS_DataPath, "Malls.xml", System.Text.Encoding.UTF8)
            db.SaveAll(MallTable, "", "", Nothing)
        End Using

        dr = DelivererTable.NewRow
        dr("DelivererID") = 1
        dr("DelivererName") = "日本郵便"
        ' Time slot IDs stored as one comma-separated string, matching the String type of this
        ' column in MakeBlankData.
        dr("TimeID") = "1,2,3,4,5,6"
        dr("DelivererURL") = "http://www.japanpost.jp"
        dr("Remark") = String.Empty
        dr("DelFlag") = False
        DelivererTable.Rows.Add(dr)

        Using db As New XMLDatabase.XmlDb(CNS_DataPath, "Deliverers.xml", System.Text.Encoding.UTF8)
            db.SaveAll(DelivererTable, "", "", Nothing)
        End Using

        dr = TimeTable.NewRow
        dr("TimeID") = 1
        dr("DispText") = "午前中"
        ' Slot times are four-digit HHmm strings that SetRowColor parses as integers, e.g. "0800"
        ' becomes 800.
        dr("StartTime") = "0800"
        dr("EndTime") = "1200"
        dr("DelFlag") = False
        TimeTable.Rows.Add(dr)

        dr = TimeTable.NewRow
        dr("TimeID") = 2
        dr("DispText") = "12時～14時"
        dr("StartTime") = "1200"
        dr("EndTime") = "1400"
        dr("DelFlag") = False
        TimeTable.Rows.Add(dr)

        dr = TimeTable.NewRow
        dr("TimeID") = 3
        dr("DispText") = "14時～16時"
        dr("StartTime") = "1400"
        dr("EndTime") = "1600"
        dr("DelFlag") = False
        TimeTable.Rows.Add(dr)

        dr = TimeTable.NewRow
        dr("TimeID") = 4
        dr("DispText") = "16時～18時"
        dr("StartTime") = "1600"
        dr("EndTime") = "1800"
        dr("DelFlag") = False
        TimeTable.Rows.Add(dr)

        dr = TimeTable.NewRow
        dr("TimeID") = 5
        dr("DispText") = "18時～20時"
        dr("StartTime") = "1800"
        dr("EndTime") = "2000"
        dr("DelFlag") = False
        TimeTable.Rows.Add(dr)

        dr = TimeTable.NewRow
        dr("TimeID") = 6
        dr("DispText") = "20時～21時"
        dr("StartTime") = "2000"
        dr("EndTime") = "2100"
        dr("DelFlag") = False
        TimeTable.Rows.Add(dr)

        ' Slot 7 overlaps slots 5 and 6; after the sort in ReadAllData the order is 5, 7, 8, 6, by
        ' StartTime and then EndTime.
        dr = TimeTable.NewRow
        dr("TimeID") = 7
        dr("DispText") = "18時～21時"
        dr("StartTime") = "1800"
        dr("EndTime") = "2100"
        dr("DelFlag") = False
        TimeTable.Rows.Add(dr)

        dr = TimeTable.NewRow
        dr("TimeID") = 8
        dr("DispText") = "19時～21時"
        dr("StartTime") = "1900"
        dr("EndTime") = "2100"
        dr("DelFlag") = False
        TimeTable.Rows.Add(dr)

        Using db As New XMLDatabase.XmlDb(CNS_DataPath, "Times.xml", System.Text.Encoding.UTF8)
            db.SaveAll(TimeTable, "", "", Nothing)
        End Using

        ' Status IDs run from 1 to 7. DispData sorts by StatID descending, so orders with
        ' higher-numbered statuses are listed first.
        dr = StatTable.NewRow
        dr("StatID") = 1
        dr("DispText") = "注文済"
        StatTable.Rows.Add(dr)

        dr = StatTable.NewRow
        dr("StatID") = 2
        dr("DispText") = "受付済"
        StatTable.Rows.Add(dr)

        dr = StatTable.NewRow
        dr("StatID") = 3
        dr("DispText") = "発送済"
        StatTable.Rows.Add(dr)

        dr = StatTable.NewRow
        dr("StatID") = 4
        dr("DispText") = "不在配達通知"
        StatTable.Rows.Add(dr)

        dr = StatTable.NewRow
        dr("StatID") = 5
        dr("DispText") = "再配達依頼済"
        StatTable.Rows.Add(dr)

        dr = StatTable.NewRow
        dr("StatID") = 6
        dr("DispText") = "受取完了"
        StatTable.Rows.Add(dr)

        dr = StatTable.NewRow
        dr("StatID") = 7
        dr("DispText") = "返品"
        StatTable.Rows.Add(dr)
        Using db As New XMLDatabase.XmlDb(CNS_DataPath, "Stats.xml", System.Text.Encoding.UTF8)
            db.SaveAll(StatTable, "", "", Nothing)
        End Using

    End Sub
End Class

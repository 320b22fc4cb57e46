Imports MOManager

''' <summary>
''' Drives the order form and the main window's grid and context menu, and checks Orders.xml, the
''' grid and the message boxes.
''' </summary>
Public Class OrderTests
    ''' <summary>
    ''' A mall, a shop in it, an order from that shop with every field set, and an order with no
    ''' shop, time slot or carrier.
    ''' </summary>
    Private Shared Sub TwoMoreOrders()
        ' Values in column order are ID, status, name, shop, the five dates, time slot, carrier,
        ' delivery number, item URL and remark.
        AddRow("Malls.xml", 1, "楽天", "https://mall.example", "", False)
        AddRow("Shops.xml", 2, "お茶屋", 1, "https://shop.example", "", False)
        AddRow("Orders.xml", 2, 3, "緑茶", 2, #12/1/2026#, #12/2/2026#, #12/3/2026#, #12/4/2026#, #12/5/2026#, 3, 1, "1234-5678", "https://shop.example/tea", "gift")
        ' Order 3 uses 0 for no shop, time slot or carrier, and DBNull for each date.
        AddRow("Orders.xml", 3, 1, "無店舗", 0, DBNull.Value, DBNull.Value, DBNull.Value, DBNull.Value, DBNull.Value, 0, 0, "", "", "")
    End Sub

    <Fact>
    Public Sub NewOrderIsSavedWithTheNextIdAndListed()
        Run(Sub(main)
                ' The first 登録 cannot write Orders.xml; the second can.
                Dim release As Action = HoldOpen("Orders.xml")
                Answer(Sub(f)
                           Dim ed As frmEdit = CType(f, frmEdit)
                           ' Index 1 of the status list is status 2, and index 2 of carrier 1's
                           ' time list is slot 3, as the saved row shows.
                           ed.cboStat.SelectedIndex = 1
                           ed.txtOrderName.Text = "本"
                           ed.cboShop.SelectedIndex = 0
                           ed.dtpOrder.Checked = True
                           ' The order date is saved without its time of day.
                           ed.dtpOrder.Value = New Date(2026, 12, 1, 13, 45, 0)
                           ed.cboDeliverer.SelectedIndex = 0
                           ed.cboTime.SelectedIndex = 2
                           ed.txtURL.Text = "https://shop.example/book"
                           ' The failed write shows an error box and keeps the form open, so the
                           ' next step lets the file go and presses OK again.
                           ed.btnOK.PerformClick()
                       End Sub, Box(DialogResult.OK),
                       Sub(f)
                           release()
                           CType(f, frmEdit).btnOK.PerformClick()
                       End Sub)
                main.btnNew.PerformClick()

                Assert.StartsWith("データの登録が失敗しました", Messages.Single)
                Dim orders As DataTable = ReadData("Orders.xml")
                ' The file holds the shipped order plus the new one, which gets ID 2 as max + 1.
                Assert.Equal(2, orders.Rows.Count)
                Dim saved As DataRow = orders.Select("OrderID = 2").Single
                Assert.Equal({2, 1, 3, 1}, {saved("StatID"), saved("ShopID"), saved("TimeID"), saved("DelivererID")})
                Assert.Equal(New Date(2026, 12, 1), saved("OrderDate"))
                ' An unchecked date is saved as DBNull.
                Assert.Equal(DBNull.Value, saved("ArrivalDate"))
                Assert.Equal("https://shop.example/book", saved("ItemURL"))
                Assert.Equal("本", main.dgvMain.Rows(RowOf(main, 2)).Cells("OrderName").Value)
            End Sub)
    End Sub

    <Fact>
    Public Sub OrderFormChecksItsFieldsAndFollowsShopAndCarrier()
        Run(Sub(main)
                Answer(Sub(f)
                           Dim ed As frmEdit = CType(f, frmEdit)
                           ed.cboStat.SelectedIndex = 0
                           ed.txtURL.Text = "ftp://shop.example"
                           ' Both faults, a missing name and a URL that starts with neither http
                           ' nor https, come in one message, and focus then goes to the name box.
                           ed.btnOK.PerformClick()
                       End Sub,
                       Box(DialogResult.OK),
                       Sub(f)
                           Dim ed As frmEdit = CType(f, frmEdit)
                           Assert.Same(ed.txtOrderName, ed.ActiveControl)
                           ' Shop index 1 is the prepared shop 2, and the mall label follows it.
                           ed.cboShop.SelectedIndex = 1
                           Assert.Equal("楽天", ed.lblMallName.Text)
                           ed.btnClearShop.PerformClick()
                           Assert.Equal("", ed.lblMallName.Text)
                           ' Without a carrier the time list holds every slot; picking carrier 1
                           ' narrows it to slots 1 to 6, and clearing the carrier restores all 8
                           ' and drops both picks.
                           Assert.Equal(8, ed.cboTime.Items.Count)
                           ed.cboDeliverer.SelectedIndex = 0
                           Assert.Equal({1, 2, 3, 4, 5, 6}, ed.cboTime.Items.Cast(Of DataRowView).Select(Function(v) CInt(v("TimeID"))).OrderBy(Function(i) i))
                           ed.cboTime.SelectedIndex = 0
                           ed.btnClearDeliverer.PerformClick()
                           Assert.Equal({-1, -1, 8}, {ed.cboDeliverer.SelectedIndex, ed.cboTime.SelectedIndex, ed.cboTime.Items.Count})
                           ed.cboStat.SelectedIndex = 0
                           ed.txtOrderName.Text = "本"
                           ed.txtURL.Text = "http://shop.example"
                           ed.btnOK.PerformClick()
                       End Sub)
                main.btnNew.PerformClick()

                Assert.Equal("品名が入力されていません" & vbCrLf &
                             "URLは「http://」または「https://」で始まる文字列を指定してください", Messages.Single)
                Dim saved As DataRow = ReadData("Orders.xml").Select("OrderID = 4").Single
                ' ID 4 follows orders 1 to 3; status index 0 is status 1, and the cleared shop,
                ' time slot and carrier are saved as 0.
                Assert.Equal({1, 0, 0, 0}, {saved("StatID"), saved("ShopID"), saved("TimeID"), saved("DelivererID")})
            End Sub, AddressOf TwoMoreOrders)
    End Sub

    <Fact>
    Public Sub EditOrderShowsTheRowAndUpdatesIt()
        Run(Sub(main)
                Answer(Sub(f)
                           Dim ed As frmEdit = CType(f, frmEdit)
                           ' The form opens on order 2's row with each list set by value.
                           Assert.Equal({3, 2, 1, 3}, {ed.cboStat.SelectedValue, ed.cboShop.SelectedValue, ed.cboDeliverer.SelectedValue, ed.cboTime.SelectedValue})
                           Assert.Equal({"緑茶", "楽天", "1234-5678", "https://shop.example/tea", "gift"},
                                        {ed.txtOrderName.Text, ed.lblMallName.Text, ed.txtDeliverNo.Text, ed.txtURL.Text, ed.txtRemark.Text})
                           Assert.Equal({#12/1/2026#, #12/2/2026#, #12/3/2026#, #12/4/2026#, #12/5/2026#},
                                        {ed.dtpOrder.Value, ed.dtpReg.Value, ed.dtpShipping.Value, ed.dtpShipped.Value, ed.dtpArrival.Value})
                           Assert.True(ed.dtpArrival.Checked)
                           ed.cboStat.SelectedValue = 6
                           ' Unchecking the arrival date clears it in the file.
                           ed.dtpArrival.Checked = False
                           ed.btnOK.PerformClick()
                       End Sub)
                RowMenu(main.dgvMain, RowOf(main, 2))
                main.mniEdit.PerformClick()

                Dim saved As DataRow = ReadData("Orders.xml").Select("OrderID = 2").Single
                Assert.Equal({6, 2, 3, 1}, {saved("StatID"), saved("ShopID"), saved("TimeID"), saved("DelivererID")})
                Assert.Equal(DBNull.Value, saved("ArrivalDate"))
                ' Status 6 is shown by its name in the refreshed grid.
                Assert.Equal("受取完了", main.dgvMain.Rows(RowOf(main, 2)).Cells("StatName").Value)
            End Sub, AddressOf TwoMoreOrders)
    End Sub

    <Fact>
    Public Sub DeleteOrderAsksFirst()
        Run(Sub(main)
                ' Answering No removes nothing.
                Answer(Box(DialogResult.No))
                RowMenu(main.dgvMain, 0)
                main.mniDelete.PerformClick()
                Assert.Equal(1, ReadData("Orders.xml").Rows.Count)

                ' This 削除 cannot write Orders.xml; it is let go while the error is shown.
                Dim release As Action = HoldOpen("Orders.xml")
                ' The file is let go before the failure box is answered, so the next delete can
                ' write it.
                Answer(Box(DialogResult.Yes), Sub(f)
                                                  release()
                                                  Box(DialogResult.OK)(f)
                                              End Sub)
                main.mniDelete.PerformClick()
                Assert.StartsWith("データの削除が失敗しました", Messages.Last)
                ' The failed delete leaves the row in the grid.
                Assert.Equal(1, main.dgvMain.Rows.Count)

                Answer(Box(DialogResult.Yes))
                main.mniDelete.PerformClick()
                Assert.Equal(0, ReadData("Orders.xml").Rows.Count)
                Assert.Equal(0, main.dgvMain.Rows.Count)
                ' Three confirmations and one failure message.
                Assert.Equal(4, Messages.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub RefreshAndShowHideDetailColumns()
        Run(Sub(main)
                Dim details = {"MallName", "OrderDate", "RegDate", "ShippingDate", "TimeName", "DeliverNo"}
                ' The first press hides the detail columns and the second shows them again; the
                ' order name stays visible throughout.
                main.btnExpand.PerformClick()
                Assert.All(details, Sub(c) Assert.False(main.dgvMain.Columns(c).Visible))
                Assert.True(main.dgvMain.Columns("OrderName").Visible)
                main.btnExpand.PerformClick()
                Assert.All(details, Sub(c) Assert.True(main.dgvMain.Columns(c).Visible))

                main.BaseData.Tables("Orders").Rows(0)("OrderName") = "改名"
                ' The file still holds the old name, so Refresh rebuilds the grid from BaseData.
                main.btnRefresh.PerformClick()
                Assert.Equal("改名", main.dgvMain.Rows(0).Cells("OrderName").Value)
            End Sub)
    End Sub

    <Fact>
    Public Sub CopyPutsTheLookedUpValueOnTheClipboard()
        Run(Sub(main)
                RowMenu(main.dgvMain, RowOf(main, 2))
                ' Each copy item looks up its value through order 2's shop, mall and carrier; the
                ' clipboard text is collected in Messages.
                For Each item In {main.mniCopyNo, main.mniCopyOrderURL, main.mniCopyShopURL, main.mniCopyMallURL, main.mniCopyDelivererURL}
                    item.PerformClick()
                    Messages.Add(Clipboard.GetText)
                Next
                Assert.Equal({"1234-5678", "https://shop.example/tea", "https://shop.example", "https://mall.example", "http://www.japanpost.jp"}, Messages)

                Messages.Clear()
                Answer(Box(DialogResult.OK), Box(DialogResult.OK))
                ' Order 3 has no shop and an empty delivery number, so each copy item shows a
                ' message instead.
                RowMenu(main.dgvMain, RowOf(main, 3))
                main.mniCopyShopURL.PerformClick()
                main.mniCopyNo.PerformClick()
                Assert.Equal({"ショップURLは設定されていません", "配送番号は設定されていません"}, Messages)
            End Sub, AddressOf TwoMoreOrders)
    End Sub

    <Fact>
    Public Sub OpenUrlLooksUpTheUrlAndHandsItOn()
        Run(Sub(main)
                ' Three boxes are queued: two for order 3's missing URLs and one for the error on
                ' order 2's mall URL.
                Answer(Box(DialogResult.OK), Box(DialogResult.OK), Box(DialogResult.OK))
                RowMenu(main.dgvMain, RowOf(main, 3))
                main.mniOpenShopURL.PerformClick()
                main.mniOpenOrderURL.PerformClick()
                RowMenu(main.dgvMain, RowOf(main, 2))
                main.mniOpenMallURL.PerformClick()
                ' Order 3 has no shop and an empty item URL.
                Assert.Equal({"URLは設定されていません", "URLは設定されていません"}, Messages.Take(2))
                ' Mono cannot hand a URL to the browser; the program reports that itself.
                Assert.StartsWith("URLオープンエラー", Messages(2))
            End Sub, AddressOf TwoMoreOrders)
    End Sub
End Class

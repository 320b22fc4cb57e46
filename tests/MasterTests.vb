Imports MOManager

''' <summary>
''' Drives the master maintenance window, opened from the main window's menu items or from the order
''' form's new-master buttons, and checks what it writes to the Data files.
''' </summary>
Public Class MasterTests
    ''' <summary>
    ''' Mall 1 has a URL and DelFlag False, for the shops and orders that refer to it.
    ''' </summary>
    Private Shared Sub Rakuten()
        AddRow("Malls.xml", 1, "楽天", "https://mall.example", "", False)
    End Sub

    Private Shared Function Master(f As Form) As frmMaster
        Return CType(f, frmMaster)
    End Function

    <Fact>
    Public Sub MasterMaintenanceEditsAddsAndFlags()
        Run(Sub(main)
                Answer(Sub(f)
                           ' Opened from the shop menu item, the window shows only its shop tab.
                           Assert.Equal({"ショップ"}, Master(f).TabControl1.TabPages.Cast(Of TabPage).Select(Function(t) t.Text))
                           Master(f).cboData.SelectedIndex = 0
                           Assert.Equal({"Amazon", "http://www.amazon.co.jp"}, {Master(f).txtShopName.Text, Master(f).txtShopURL.Text})
                           Master(f).txtShopName.Text = "Amazon JP"
                           ' Index 0 of the mall list is the blank mall, so index 1 is the
                           ' prepared mall 楽天.
                           Master(f).cboMall.SelectedIndex = 1
                           Master(f).btnUpdate.PerformClick()
                       End Sub)
                main.mniShop.PerformClick()
                ' The main grid shows the new shop and mall names once the window closes.
                Assert.Equal({"Amazon JP", "楽天"}, {main.dgvMain.Rows(0).Cells("ShopName").Value, main.dgvMain.Rows(0).Cells("MallName").Value})

                ' Updating with nothing entered shows the missing-name message and keeps the
                ' window open, so the next step fills in the same window and adds a shop.
                Answer(Sub(f) Master(f).btnUpdate.PerformClick(), Box(DialogResult.OK),
                       Sub(f)
                           Master(f).txtShopName.Text = "お茶屋"
                           Master(f).btnUpdate.PerformClick()
                       End Sub)
                main.mniShop.PerformClick()
                Assert.Equal("ショップ名が入力されていません", Messages.Single)
                ' The new row's integer fields are ID 2, one more than Amazon's 1, and mall ID 0,
                ' because no mall was picked.
                Assert.Equal({2, 0}, ReadData("Shops.xml").Select("ShopName = 'お茶屋'").Single.ItemArray.Where(Function(v) TypeOf v Is Integer))

                ' A new mall from a picked shop keeps the shop picked, so the flag below goes to it.
                Answer(Sub(f)
                           ' Amazon keeps the mall that was picked in the first step.
                           Master(f).cboData.SelectedIndex = 0
                           Assert.Equal(1, Master(f).cboMall.SelectedValue)
                           Master(f).cboData.SelectedIndex = 1
                           ' The new-mall button opens a second master window for malls, which the
                           ' step after this one answers; when it closes, the shop picked before
                           ' stays picked.
                           Master(f).btnNewMall.PerformClick()
                           Assert.Equal({1, "お茶屋"}, {Master(f).cboData.SelectedIndex, Master(f).txtShopName.Text})
                           Master(f).chkDelShop.Checked = True
                           ' Flagging the shop asks for confirmation, which the last Box answers
                           ' with Yes.
                           Master(f).btnUpdate.PerformClick()
                       End Sub,
                       Sub(f)
                           Master(f).txtMallName.Text = "本のモール"
                           Master(f).btnUpdate.PerformClick()
                       End Sub, Box(DialogResult.Yes))
                main.mniShop.PerformClick()
                ' The shop is flagged, not removed, and the main window's own shop table leaves
                ' flagged rows out.
                Assert.True(ReadData("Shops.xml").Select("ShopID = 2").Single()("DelFlag"))
                Assert.Equal({"Amazon JP"}, main.BaseData.Tables("Shops").Rows.Cast(Of DataRow).Select(Function(r) r("ShopName")))

                ' A new shop takes max + 1 over the file, flagged rows included, and the flagged row stays.
                Answer(Sub(f)
                           Master(f).txtShopName.Text = "本屋"
                           Master(f).btnUpdate.PerformClick()
                       End Sub)
                main.mniShop.PerformClick()
                Assert.Equal({"1 Amazon JP False", "2 お茶屋 True", "3 本屋 False"}, ReadData("Shops.xml").Rows.Cast(Of DataRow).Select(Function(r) $"{r("ShopID")} {r("ShopName")} {r("DelFlag")}"))
                ' The blank mall row comes first in the shipped file, then the prepared mall, then
                ' the one added above.
                Assert.Equal({"", "楽天", "本のモール"}, ReadData("Malls.xml").Rows.Cast(Of DataRow).Select(Function(r) r("MallName")))
                ' Order 2 belongs to the flagged shop 2, so its shop name shows blank.
                Assert.Equal("", main.dgvMain.Rows(RowOf(main, 2)).Cells("ShopName").Value.ToString)
            End Sub, Sub()
                         Rakuten()
                         ' Order 2 refers to shop 2 before that shop exists; the test later
                         ' creates it as お茶屋.
                         AddRow("Orders.xml", 2, 1, "緑茶", 2, DBNull.Value, DBNull.Value, DBNull.Value, DBNull.Value, DBNull.Value, 0, 0, "", "", "")
                     End Sub)
    End Sub

    <Fact>
    Public Sub RemovalAnsweredNoSavesAndCancelDoesNothing()
        Run(Sub(main)
                Answer(Sub(f)
                           Master(f).cboData.SelectedIndex = 1
                           ' A name made of one space counts as missing.
                           Master(f).txtMallName.Text = " "
                           Master(f).btnUpdate.PerformClick()
                       End Sub, Box(DialogResult.OK),
                       Sub(f)
                           Master(f).txtMallName.Text = "楽天市場"
                           Master(f).chkDelMall.Checked = True
                           ' Answering No to the removal question still saves the new name, only
                           ' without the flag.
                           Master(f).btnUpdate.PerformClick()
                       End Sub, Box(DialogResult.No))
                main.mniMall.PerformClick()
                Dim mall As DataRow = ReadData("Malls.xml").Select("MallID = 1").Single
                Assert.Equal({"楽天市場", False}, {mall("MallName"), mall("DelFlag")})

                ' Answering Cancel writes nothing and leaves the window open, so the last step
                ' closes it.
                Answer(Sub(f)
                           Master(f).cboData.SelectedIndex = 1
                           Master(f).txtMallName.Text = "変更"
                           Master(f).chkDelMall.Checked = True
                           Master(f).btnUpdate.PerformClick()
                       End Sub, Box(DialogResult.Cancel), Sub(f) Master(f).btnClose.PerformClick())
                main.mniMall.PerformClick()
                mall = ReadData("Malls.xml").Select("MallID = 1").Single
                Assert.Equal({"楽天市場", False}, {mall("MallName"), mall("DelFlag")})
                ' Each Update with the removal box checked asks the same question.
                Assert.Equal({"モール名が入力されていません", "このデータを削除してよろしいですか？", "このデータを削除してよろしいですか？"}, Messages)
            End Sub, AddressOf Rakuten)
    End Sub

    <Fact>
    Public Sub TimeSlotsAreEnteredAsFourDigitTimes()
        Run(Sub(main)
                Answer(Sub(f)
                           ' The time tab shows its name box; index 0 is the shipped slot 午前中,
                           ' from 0800 to 1200.
                           Assert.True(Master(f).txtTimeName.Visible)
                           Master(f).cboData.SelectedIndex = 0
                           Assert.Equal({"午前中", "0800", "1200"}, {Master(f).txtTimeName.Text, Master(f).tmbStart.TimeStr, Master(f).tmbEnd.TimeStr})
                           Master(f).txtTimeName.Text = ""
                           ' The text 93 leaves the mask half filled, so the start time is
                           ' rejected; both faults come in one message, one per line, and focus
                           ' goes to the name box.
                           Master(f).tmbStart.TimeStr = "93"
                           Master(f).btnUpdate.PerformClick()
                       End Sub, Box(DialogResult.OK),
                       Sub(f)
                           Assert.Same(Master(f).txtTimeName, Master(f).ActiveControl)
                           Master(f).txtTimeName.Text = "朝"
                           Master(f).tmbStart.TimeStr = "0830"
                           Master(f).btnUpdate.PerformClick()
                       End Sub)
                main.mniTime.PerformClick()
                Assert.Equal("表示用文字列が入力されていません" & vbCrLf & "開始時刻の指定が不正です", Messages.Single)
                Dim slot As DataRow = ReadData("Times.xml").Select("TimeID = 1").Single
                ' Times are stored as four-digit HHmm text.
                Assert.Equal({"朝", "0830", "1200"}, {slot("DispText"), slot("StartTime"), slot("EndTime")})
            End Sub)
    End Sub

    <Fact>
    Public Sub CarrierTimeSlotsAreACheckedList()
        Run(Sub(main)
                Answer(Sub(f)
                           Master(f).btnUpdate.PerformClick()
                       End Sub, Box(DialogResult.OK),
                       Sub(f)
                           Master(f).txtDelivererName.Text = "ヤマト"
                           ' Checked items 0 and 2 are time IDs 1 and 3, saved as one
                           ' comma-separated string on the new carrier, ID 2.
                           Master(f).lstTime.SetItemChecked(0, True)
                           Master(f).lstTime.SetItemChecked(2, True)
                           Master(f).btnUpdate.PerformClick()
                       End Sub)
                main.mniDeliverer.PerformClick()
                Assert.Equal("業者名が入力されていません", Messages.Single)
                Assert.Equal("1,3", ReadData("Deliverers.xml").Select("DelivererID = 2").Single()("TimeID"))

                Answer(Sub(f)
                           Master(f).cboData.SelectedIndex = 1
                           ' Reopening the carrier checks the same items again.
                           Assert.Equal({0, 2}, Master(f).lstTime.CheckedIndices.Cast(Of Integer))
                           Master(f).btnClose.PerformClick()
                       End Sub)
                main.mniDeliverer.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub NewMastersAreAddedFromWhereTheyAreNeeded()
        Run(Sub(main)
                Answer(Sub(f)
                           Dim ed As frmEdit = CType(f, frmEdit)
                           ' Each new-master button opens the master window on its own tab, and
                           ' the order form picks the new entry once that window closes.
                           ed.btnNewShop.PerformClick()
                           Assert.Equal({"お茶屋", "楽天"}, {ed.cboShop.Text, ed.lblMallName.Text})
                           ed.btnNewTime.PerformClick()
                           Assert.Equal("夜間", ed.cboTime.Text)
                           ed.btnNewDeliverer.PerformClick()
                           Assert.Equal("ヤマト", ed.cboDeliverer.Text)
                           ' Picking the new carrier narrows the time list to its own slots, here
                           ' only 夜間.
                           Assert.Equal({"夜間"}, ed.cboTime.Items.Cast(Of DataRowView).Select(Function(v) v("DispText")))
                           ' Cancelling the order still leaves the new masters saved, as the
                           ' Shops.xml check after the form closes shows.
                           ed.btnCancel.PerformClick()
                       End Sub,
                       Sub(f)
                           Master(f).txtShopName.Text = "お茶屋"
                           ' The new-mall button opens the mall step nested inside this one; once
                           ' that closes, the new mall can be found by name.
                           Master(f).btnNewMall.PerformClick()
                           Master(f).cboMall.SelectedIndex = Master(f).cboMall.FindStringExact("楽天")
                           Master(f).btnUpdate.PerformClick()
                       End Sub,
                       Sub(f)
                           Master(f).txtMallName.Text = "楽天"
                           Master(f).btnUpdate.PerformClick()
                       End Sub,
                       Sub(f)
                           Master(f).txtTimeName.Text = "夜間"
                           Master(f).tmbStart.TimeStr = "2100"
                           ' 2400 is accepted as an end time.
                           Master(f).tmbEnd.TimeStr = "2400"
                           Master(f).btnUpdate.PerformClick()
                       End Sub,
                       Sub(f)
                           Master(f).txtDelivererName.Text = "ヤマト"
                           ' The last time item is the slot added just before.
                           Master(f).lstTime.SetItemChecked(Master(f).lstTime.Items.Count - 1, True)
                           Master(f).btnUpdate.PerformClick()
                       End Sub)
                main.btnNew.PerformClick()
                Assert.Equal({"Amazon", "お茶屋"}, ReadData("Shops.xml").Rows.Cast(Of DataRow).Select(Function(r) r("ShopName")))
            End Sub)
    End Sub
End Class

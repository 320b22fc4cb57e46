''' <summary>
''' Checks the main window's grid at start-up: the shipped sample order with its looked-up names,
''' and the row colours SetRowColor gives from each row's arrival date and time slot.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainWindowListsTheSampleOrder()
        Run(Sub(main)
                Dim row As DataGridViewRow = main.dgvMain.Rows(0)
                Assert.Equal(1, main.dgvMain.Rows.Count)
                Assert.Equal("季刊 乃木坂 2015夏", row.Cells("OrderName").Value)
                Assert.Equal("不在配達通知", row.Cells("StatName").Value)
                Assert.Equal("Amazon", row.Cells("ShopName").Value)
                Assert.Equal("午前中", row.Cells("TimeName").Value)
                Assert.Equal("日本郵便", row.Cells("DelivererName").Value)
                ' Dates are shown as yyyy/MM/dd text.
                Assert.Equal("2015/05/29", row.Cells("ShippedDate").Value)
                Assert.Equal(Color.White, row.DefaultCellStyle.BackColor)
            End Sub)
    End Sub

    <Fact>
    Public Sub RowsAreColouredByArrivalDateAndTimeSlot()
        Run(Sub(main)
                ' Clone copies the columns but no rows, so the grid holds only the six rows built
                ' below.
                Dim table As DataTable = CType(main.dgvMain.DataSource, DataTable).Clone
                Dim today As String = Date.Today.ToString("yyyy/MM/dd")
                ' arrival date, slot start, slot end: the slot 0000-2400 holds every time of day
                ' and 0000-0000 none.
                For Each r In {({today, "0000", "2400"}), ({today, "0000", "0000"}), ({today, "", ""}),
                               ({Date.Today.AddDays(-1).ToString("yyyy/MM/dd"), "0000", "2400"}),
                               ({Date.Today.AddDays(1).ToString("yyyy/MM/dd"), "0000", "2400"}), ({"", "", ""})}
                    Dim dr As DataRow = table.NewRow
                    dr("ArrivalDate") = r(0) : dr("StartTime") = r(1) : dr("EndTime") = r(2)
                    table.Rows.Add(dr)
                Next
                main.dgvMain.DataSource = table
                CallPrivate(main, "SetRowColor")
                Dim colours = main.dgvMain.Rows.Cast(Of DataGridViewRow).Select(Function(row) row.DefaultCellStyle.BackColor)
                ' Arrival today within its slot gives LightCoral; today with a zero-length or
                ' empty slot gives Gold; yesterday gives LightGray; tomorrow or no date gives
                ' White.
                Assert.Equal({Color.LightCoral, Color.Gold, Color.Gold, Color.LightGray, Color.White, Color.White}, colours)
            End Sub)
    End Sub
End Class

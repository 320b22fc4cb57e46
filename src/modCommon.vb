Module modCommon
    Friend dicVal As New Dictionary(Of String, String) From {
        {"Orders", "OrderID"},
        {"Shops", "ShopID"},
        {"Malls", "MallID"},
        {"Times", "TimeID"},
        {"Deliverers", "DelivererID"}}

    'hàm lấy giá trị tiếp theo của khóa chính
    Friend Function GetNextID(Master As String) As String
        ' Master must be a key of dicVal.
        Dim Value = frmMain.BaseData.Tables(Master).Compute("MAX(" & dicVal(Master) & ")", String.Empty)
        ' An empty table makes MAX return DBNull, so numbering starts at "1".
        If IsDBNull(Value) Then Return "1"
        ' A current maximum of 41 gives "42".
        Return (Integer.Parse(Value.ToString) + 1).ToString
    End Function
End Module

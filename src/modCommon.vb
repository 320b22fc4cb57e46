Module modCommon
    Friend dicVal As New Dictionary(Of String, String) From {
        {"Orders", "OrderID"},
        {"Shops", "ShopID"},
        {"Malls", "MallID"},
        {"Times", "TimeID"},
        {"Deliverers", "DelivererID"}}

    'hàm lấy giá trị tiếp theo của khóa chính
    Friend Function GetNextID(Master As String) As String
        ' Master must be a key of dicVal. Every row of the table's file counts, flagged ones too.
        Dim Table As New DataTable
        Using xdb As New XMLDatabase.XmlDb(frmMain.CNS_DataPath, Master & ".xml", System.Text.Encoding.UTF8)
            xdb.SelectAll(Table)
        End Using
        Dim Value = Table.Compute("MAX(" & dicVal(Master) & ")", String.Empty)
        ' An empty file makes MAX return DBNull, so numbering starts at "1".
        If IsDBNull(Value) Then Return "1"
        ' A current maximum of 41 gives "42".
        Return (Integer.Parse(Value.ToString) + 1).ToString
    End Function
End Module

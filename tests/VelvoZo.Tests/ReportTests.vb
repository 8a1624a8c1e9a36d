Imports System.IO

''' <summary>The report window, the cash memo, the amount in words and the Excel export.</summary>
Public Class ReportTests
    <Fact>
    Public Sub AmountInWords_IndianGroupsAndTeens()
        Harness.Start()
        ' nct appends to the shared w, so w is cleared before each call; 1234567 splits in Indian
        ' groups as 12 lac, 34 thousand, 5 hundred and 67.
        w = "" : nct(1234567)
        Assert.Equal(" Twelve Lac  Thirty  Four Thousand  Five Hundred  Sixty  Seven", w)
        w = "" : nct(15)
        Assert.Equal(" Fifteen", w)
    End Sub

    <Fact>
    Public Sub ReportWindow_ShowsTheRowsOfEachTypeCallersSet()
        Harness.Start()
        Exec("insert into Voucher values(?,?)", 1, "01-04-2026")
        Exec("insert into Voucher values(?,?)", 2, "02-04-2026")
        stPrint = "select * from Voucher"
        ' Each listed type must show both rows returned by the query in stPrint.
        For Each kind In {"PurchDetail-2", "PurchDetail-3", "BillGstIn", "BillGstInComm", "weekALLDate", "weekALLSite", "StockValue", "PaddyPurchase", "MillWorkOpen", "Ledger"}
            Type = kind
            Dim f = Open(New RepotPRINT)
            Assert.Equal(2, f.CRV1.Rows.Count)
            f.Close()
        Next
    End Sub

    <Fact>
    Public Sub CashMemo_ShowsTheMemoRows()
        Harness.Start()
        Exec("insert into Voucher values(?,?)", 7, "01-04-2026")
        ' Type, PrintFlag and stPrint are shared settings that the memo reads when it opens.
        Type = "salebill" : PrintFlag = 1 : stPrint = "select * from Voucher"
        Assert.Equal(1, Open(New CashMemo_PRINT).CRV1.Rows.Count)
    End Sub

    <Fact>
    Public Sub ExportToExcel_WritesTheGridRows()
        Harness.Start()
        Dim f = Open(New ProcessMilk)
        Dim rowsIn As New DataTable
        rowsIn.Columns.Add("BatchDate") : rowsIn.Columns.Add("Commodity") : rowsIn.Columns.Add("Qty")
        rowsIn.Rows.Add("01-04-2026", "RAW_MILK", "100")
        rowsIn.Rows.Add("02-04-2026", "WATER", "900")
        f.dg1.DataSource = rowsIn
        ' Export writes report.xls to the current directory as tab-separated lines, header first,
        ' then one line per grid row.
        f.exp_excel.PerformClick()
        Assert.Equal({"BatchDate" & vbTab & "Commodity" & vbTab & "Qty", "01-04-2026" & vbTab & "RAW_MILK" & vbTab & "100", "02-04-2026" & vbTab & "WATER" & vbTab & "900"},
                     File.ReadAllLines("report.xls"))
    End Sub
End Class

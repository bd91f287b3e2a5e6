''' <summary>
''' Drops receipt and list jobs and reads each printed PDF back as text, checking items, totals,
''' barcodes and rejected input. The Code 11 check digit is also tested directly. Each printing test
''' starts the program afresh.
''' </summary>
Public Class PrintTests
    <Fact>
    Public Sub ReceiptJobPrintsItemsTaxAndTotal()
        OnUiThread(Sub()
                       StartProgram()
                       Dim since As Date = Date.Now
                       ' The marker record must not print. For Widget, 3 × 1.335 prints 1.34 each
                       ' and 4.01 in all. The items sum to 4.01 + 20.00 + 6.00 = 30.01, plus 4.50
                       ' tax makes 34.51, and 1042 prints as #1042.
                       DropJob(ReceiptJob, "RALVATRA,marker line,0,0,x", "A100,Widget,3,1.335,T", "B200,""Gadget, large"",2,10.00,T",
                               "C300,Thing,1.5,4.00,", "T,Totals,30.01,4.50,1042")
                       Dim text As String = PrintedSince(since, 60)
                       Assert.NotNull(text)
                       Assert.DoesNotContain("marker", text)
                       Assert.Contains("#1042", text)
                       Assert.Matches("Widget\s+3 +@ +\S*1\.34 T +\S*4\.01", text)
                       Assert.Matches("Gadget, large\s+2 +@ +\S*10\.00 T +\S*20\.00", text)
                       Assert.Matches("Thing\s+1\.5 +@ +\S*4\.00 +\S*6\.00", text)
                       Assert.Matches("SUBTOTAL +\S*30\.01", text)
                       Assert.Matches("\*TAX +\S*4\.50", text)
                       Assert.Matches("TOTAL +\S*34\.51\s+TOTAL TENDERED +\S*34\.51", text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ListJobPrintsBarcodesAndItemCount()
        OnUiThread(Sub()
                       StartProgram()
                       sys(116) = 3
                       Dim since As Date = Date.Now
                       ' ab12 prints upper-cased between asterisks. 12-4567890 gains check digit
                       ' 2. A letter or 14 digits prints a message instead. Item Count still sums
                       ' every quantity: 2+1+1+4 = 8.
                       DropJob(ListJob, "ralvatra,marker line,0,0,x", "ab12,Short code,2,1.00,", "12-4567890,Code eleven,1,2.00,",
                               "12345678A0,Letter in code,1,1.00,", "12345678901234,Too long,4,1.00,", "T,Totals,0,0,77")
                       Dim text As String = PrintedSince(since, 60)
                       Assert.NotNull(text)
                       Assert.DoesNotContain("marker", text)
                       Assert.Matches("Short code\s+Quantity: 2\s+\*AB12\*", text)
                       Assert.Contains("A12-45678902A", text)
                       Assert.Matches("Letter in code\s+Quantity: 1\s+Illegal Character in BarCode", text)
                       Assert.Matches("Too long\s+Quantity: 4\s+BarCode too Long to Print", text)
                       Assert.Contains("Item Count: 8", text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub Code11CheckDigitWeighsDashAndLongCodes()
        Using main As New MainCR()
            ' Weights run 1 to 10 from the right, then restart. For 125 this gives 5+4+3 = 12, and
            ' 12 mod 11 = 1. A dash weighs 10: 12-4 gives 34, mod 11 = 1. A remainder of 10
            ' becomes a dash.
            Assert.Equal("1", main.Code11CheckDigit("125"))
            Assert.Equal("9", main.Code11CheckDigit("1234567890123"))
            Assert.Equal("1", main.Code11CheckDigit("12-4"))
            Assert.Equal("-", main.Code11CheckDigit("100000001"))
            Assert.Equal("NotNum", main.Code11CheckDigit("12A4"))
        End Using
    End Sub

    <Fact>
    Public Sub UnreadableQuantityDropsJobWithMessage()
        OnUiThread(Sub()
                       StartProgram()
                       Dim since As Date = Date.Now
                       ' The job file is still taken, but the unreadable quantity yields one error
                       ' box and no PDF.
                       DropJob(ReceiptJob, "A100,Widget,three,1.00,T", "T,Totals,3.00,0,5")
                       Assert.Single(Boxes)
                       Assert.Null(PrintedSince(since, 5))
                   End Sub)
    End Sub
End Class

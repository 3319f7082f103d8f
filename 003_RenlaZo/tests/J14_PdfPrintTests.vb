''' <summary>
''' The print of a result: its print button lays DimPrint over it, whose print button writes the
''' PDF through PrintFunctions into the temporary folder (Path.GetTempFileName() + ".pdf") and hands
''' it to the PDF viewer. There is none here: Process.Start fails after the PDF is closed, and
''' MakePrint shows that error in a message box, which the tests close (TestEnvironment.PrintAndRead).
''' </summary>
Public Class J14_PdfPrintTests
    Implements IDisposable

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub J14_PdfPrint(ByVal modPrint As Boolean)
        regCtl.RenlaZoModPrint = modPrint
        Dim result As New UnitResult
        ' The data sheet as STAMPA fills it: the labels (rows) and the editable texts.
        result.lblCondCapacity.Text = "Capacity (kW):"
        result.lblCapacity.Text = "12.34"
        result.txtLeft.Text = "Capacity (kW):" & vbTab & "12.34"

        Dim text As String = PrintAndRead(result, "Cold Store Ltd")

        Assert.Contains("(12.34)Tj", text)
        Assert.Contains("(Cold Store Ltd)Tj", text)
    End Sub

    ''' <summary>
    ''' A cold-room result prints through MakeDimPrint: its rows, or its editable texts, down to a
    ''' last line the user adds without a line break.
    ''' </summary>
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub ColdRoomResultPrint(ByVal modPrint As Boolean)
        regCtl.RenlaZoModPrint = modPrint
        Dim result As New DimResult
        result.SetValues("Apples", -1, 3.6, 280, 1.9, 0.01, 1000, 20, 85, 2, 90, 24, 2, 5, 4, 3, 0.1, 0.03,
                         10, 1, 20, 300, 30, 28, 5, 0, 0, 5, 3, 0.5, 60, 20, 18, 16, 1.2, 0.2, 0.3, 7.5, "English")
        If modPrint Then result.txtOutputRight.Text &= "Door heaters: 2"

        Dim text As String = PrintAndRead(result, "Orchard Co")
        If modPrint Then Assert.Contains("(Door heaters: 2)Tj", text)

        Assert.Contains("(" & result.lblTotalPower.Text & ")Tj", text)
        Assert.Contains("(Orchard Co)Tj", text)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        regCtl.RenlaZoModPrint = False
        MainForm.txt_Client = ""
    End Sub

End Class

Imports System.IO
Imports System.Text
Imports iTextSharp.text.pdf

''' <summary>
''' The print of a result: its print button lays DimPrint over it, whose print button writes the
''' PDF through PrintFunctions into the temporary folder (Path.GetTempFileName() + ".pdf") and hands
''' it to the PDF viewer. There is none here: Process.Start fails after the PDF is closed, and
''' MakePrint shows that error in a message box, which the tests close.
''' </summary>
Public Class J14_PdfPrintTests
    Implements IDisposable

    Private ReadOnly pdfsBefore As New HashSet(Of String)(Directory.GetFiles(Path.GetTempPath(), "*.pdf"))

    Public Sub New()
        ' The program runs from its own folder: PrintFunctions finds its header logo (REbmp)
        ' against the working directory.
        Directory.SetCurrentDirectory(AppDomain.CurrentDomain.BaseDirectory)
    End Sub

    ''' <summary>
    ''' Clicks the print of the DimPrint laid over result and returns the text of every page of
    ''' the PDF it wrote (the fonts fall back to the standard Helvetica, so the content streams
    ''' hold the strings as written).
    ''' </summary>
    Private Function PrintAndRead(ByVal result As Control, ByVal client As String) As String
        Raise(Field(Of PictureBox)(result, "picPrint"), "Click")
        Dim print As DimPrint = Field(Of DimPrint)(result, "print")
        print.txtClient.Text = client
        Answering(Sub() Raise(print.picPrint, "Click"))

        Dim pdf As String = Directory.GetFiles(Path.GetTempPath(), "*.pdf").Single(Function(p) Not pdfsBefore.Contains(p))
        Dim reader As New PdfReader(pdf)
        Dim text As New StringBuilder
        For page As Integer = 1 To reader.NumberOfPages
            text.Append(Encoding.ASCII.GetString(reader.GetPageContent(page)))
        Next
        reader.Close()
        Return text.ToString()
    End Function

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
    ''' A cold-room result prints through MakeDimPrint: its rows, or its editable texts.
    ''' </summary>
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub ColdRoomResultPrint(ByVal modPrint As Boolean)
        regCtl.RenlaZoModPrint = modPrint
        Dim result As New DimResult
        result.SetValues("Apples", -1, 3.6, 280, 1.9, 0.01, 1000, 20, 85, 2, 90, 24, 2, 5, 4, 3, 0.1, 0.03,
                         10, 1, 20, 300, 30, 28, 5, 0, 0, 5, 3, 0.5, 60, 20, 18, 16, 1.2, 0.2, 0.3, 7.5, "English")

        Dim text As String = PrintAndRead(result, "Orchard Co")

        Assert.Contains("(" & result.lblTotalPower.Text & ")Tj", text)
        Assert.Contains("(Orchard Co)Tj", text)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        regCtl.RenlaZoModPrint = False
        MainForm.txt_Client = ""
        For Each pdf As String In Directory.GetFiles(Path.GetTempPath(), "*.pdf").Where(Function(p) Not pdfsBefore.Contains(p))
            File.Delete(pdf)
            ' GetTempFileName made the empty .tmp file whose name the PDF extends.
            File.Delete(pdf.Substring(0, pdf.Length - ".pdf".Length))
        Next
    End Sub

End Class

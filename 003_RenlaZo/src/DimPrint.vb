' TEMPORARY compile skeleton, replaced by the real DimPrint.
Public Class DimPrint
    Inherits UserControl
    Public contactTechOffice As String
    Public priceText As String
    Public COD_STAMPA_BATTERIA As String
    Public file As String
    Public fromDim As Boolean
    Public chkPrintNotes As New CheckBox
    Public chkPrintDrawing As New CheckBox
    Public txtOurRif As New TextBox
    Public arrLeft(), arrRight(), arrPrices() As PrintFunctions.AuxDimPrint
    Public txtLeft, txtRight1, txtRight2, txtPrices, txtInputLeft, txtInputRight, txtOutputLeft, txtOutputRight As RichTextBox
    Public res As DimResult
End Class

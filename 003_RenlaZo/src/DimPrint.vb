''' <summary>
''' Print view laid over a result: it holds the header of the print (operator, client, attention
''' of, references, header and trailer text) and writes the PDF through PrintFunctions. A unit's
''' data sheet comes as arrays or, when regCtl.RenlaZoModPrint, as the result's RichTextBoxes (see
''' BrineResult.vb); a cold-room result comes through res.
''' </summary>
Public Class DimPrint

    Public contactTechOffice As String = ""
    Public priceText As String = ""
    Public COD_STAMPA_BATTERIA As String = ""
    Public file As String = ""
    ''' <summary>
    ''' The unit results set it to False and lay the view on a panel of their own; DimResult leaves
    ''' it True and adds the view directly.
    ''' </summary>
    Public fromDim As Boolean = True

    Public arrLeft() As PrintFunctions.AuxDimPrint
    Public arrRight() As PrintFunctions.AuxDimPrint
    Public arrPrices() As PrintFunctions.AuxDimPrint

    Public txtLeft As RichTextBox
    Public txtRight1 As RichTextBox
    Public txtRight2 As RichTextBox
    Public txtPrices As RichTextBox

    Public txtInputLeft As RichTextBox
    Public txtInputRight As RichTextBox
    Public txtOutputLeft As RichTextBox
    Public txtOutputRight As RichTextBox

    Public res As DimResult

    Public Sub New()
        InitializeComponent()
        CommonFuntions.TranslateForm(Me, False)

        ' The header fields are kept between prints in MainForm's shared fields.
        txtOperator.Text = MainForm.txt_Operator
        txtClient.Text = MainForm.txt_Client
        txtAttentionOf.Text = MainForm.txt_AttentionOf
        txtYourRif.Text = MainForm.txt_YourRif
        txtHeader.Text = MainForm.txt_Header
        txtTrailer.Text = MainForm.txt_Trailer
    End Sub

    ''' <summary>
    ''' The rows of the header block: label and value, with the date as END_TITLE (written on the
    ''' right under the program version). It comes last, after the rows that set the font.
    ''' </summary>
    Private Function GetHeaderInformations() As PrintFunctions.AuxDimPrint()
        Dim list As New List(Of PrintFunctions.AuxDimPrint)
        GlobalFunctions.AddValueToList(list, Translate("Operator:", printLang), txtOperator.Text, PrintFunctions.AuxDimPrintType.DATA)
        GlobalFunctions.AddValueToList(list, Translate("Client:", printLang), txtClient.Text, PrintFunctions.AuxDimPrintType.DATA)
        GlobalFunctions.AddValueToList(list, Translate("Attention of:", printLang), txtAttentionOf.Text, PrintFunctions.AuxDimPrintType.DATA)
        GlobalFunctions.AddValueToList(list, Translate("Your ref.:", printLang), txtYourRif.Text, PrintFunctions.AuxDimPrintType.DATA)
        GlobalFunctions.AddValueToList(list, Translate("Our ref.:", printLang), txtOurRif.Text, PrintFunctions.AuxDimPrintType.DATA)
        GlobalFunctions.AddValueToList(list, Translate("Date:", printLang), Now.ToShortDateString, PrintFunctions.AuxDimPrintType.END_TITLE)
        Return list.ToArray
    End Function

    Private Sub picPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPrint.Click
        MainForm.txt_Operator = txtOperator.Text
        MainForm.txt_Client = txtClient.Text
        MainForm.txt_AttentionOf = txtAttentionOf.Text
        MainForm.txt_YourRif = txtYourRif.Text
        MainForm.txt_Header = txtHeader.Text
        MainForm.txt_Trailer = txtTrailer.Text

        Dim headerInformations As PrintFunctions.AuxDimPrint() = GetHeaderInformations()

        If res IsNot Nothing Then
            If regCtl.RenlaZoModPrint Then
                PrintFunctions.MakeDimPrint(headerInformations, txtHeader.Text, txtTrailer.Text, txtInputLeft, txtInputRight, txtOutputLeft, txtOutputRight)
            Else
                PrintFunctions.MakeDimPrint(headerInformations, txtHeader.Text, txtTrailer.Text, res.lblInput.Text, res.inputValues, res.Label60.Text, res.outputValues, res.Label38.Text, res.lblTotalPower.Text)
            End If
            Exit Sub
        End If

        ' STAMPA leaves the fan of a dry cooler or condenser, or the coil of a unit or brine
        ' cooler: their final notes are printed when chkPrintNotes is checked.
        Dim notes As String = ""
        If MainForm.selectedFanForPrint IsNot Nothing Then
            notes = MainForm.selectedFanForPrint.NOTE_finali
        ElseIf MainForm.printingCoil IsNot Nothing Then
            notes = MainForm.printingCoil.NOTE
        End If

        If regCtl.RenlaZoModPrint Then
            PrintFunctions.MakePrint(headerInformations, txtHeader.Text, txtTrailer.Text, TIPO_DATO_DA_RICERCARE, file, txtLeft, txtRight1, txtRight2, txtPrices,
                                     priceText, chkPrintDrawing.Checked, chkPrintNotes.Checked, txtOurRif.Text, COD_STAMPA_BATTERIA, contactTechOffice, notes, "")
        Else
            PrintFunctions.MakePrint(headerInformations, txtHeader.Text, txtTrailer.Text, TIPO_DATO_DA_RICERCARE, file, arrLeft, arrRight, arrPrices,
                                     priceText, chkPrintDrawing.Checked, chkPrintNotes.Checked, txtOurRif.Text, COD_STAMPA_BATTERIA, contactTechOffice, notes, "")
        End If
    End Sub

    Private Sub picCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCancel.Click
        Dim container As Control = Me.Parent
        container.Controls.Remove(Me)
        ' The unit results lay the view on a panel over themselves: the panel goes too.
        If Not fromDim Then container.Parent.Controls.Remove(container)
    End Sub

End Class

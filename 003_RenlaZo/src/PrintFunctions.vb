Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Public Module PrintFunctions

    ''' <summary>
    ''' Captured once, when the module is first used; every font, image and drawing path is built
    ''' from it, so a later change of working directory is not followed.
    ''' </summary>
    Private way As String = Directory.GetCurrentDirectory
    ''' <summary>
    ''' Fonts load from TTF files in the base directory with Identity-H encoding and embedding on:
    ''' font1 for the large header name, font2 for the small header contact lines, font3 for bold
    ''' titles and body blocks, font4 for regular body text and font5 for the small footer note.
    ''' </summary>
    Private font1 As Font = FontFactory.GetFont(way + "\arial.ttf", BaseFont.IDENTITY_H, True, 18, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)
    Private font2 As Font = FontFactory.GetFont(way + "\ariblk.ttf", BaseFont.IDENTITY_H, True, 8.25, iTextSharp.text.Font.NORMAL, iTextSharp.text.BaseColor.BLACK)
    Private font3 As Font = FontFactory.GetFont(way + "\ariblk.ttf", BaseFont.IDENTITY_H, True, 9.75, iTextSharp.text.Font.BOLD, iTextSharp.text.BaseColor.BLACK)
    Private font4 As Font = FontFactory.GetFont(way + "\arial.ttf", BaseFont.IDENTITY_H, True, 9.75, iTextSharp.text.Font.NORMAL, iTextSharp.text.BaseColor.BLACK)
    Private font5 As Font = FontFactory.GetFont(way + "\arial.ttf", BaseFont.IDENTITY_H, True, 7.25, iTextSharp.text.Font.NORMAL, iTextSharp.text.BaseColor.BLACK)

    ''' <summary>
    ''' Starting cursor for body content, just under the header rule that PrintHeader draws at 735;
    ''' MakePrint also resets to it at the top of page two.
    ''' </summary>
    Private yStart As Integer = 725

    ''' <summary>
    ''' Reads the whole file into one buffer sized from the stream length; the length is cast to
    ''' Integer, so the file must be under 2 GB, and a zero-length file yields an empty array.
    ''' </summary>
    Public Function GetBytesFromImagePath(ByVal filename As String) As Byte()
        Dim fs As New FileStream(filename, FileMode.Open, FileAccess.Read)
        Dim length As Integer = CInt(fs.Length)
        Dim buffer(length - 1) As Byte
        fs.Read(buffer, 0, length)
        fs.Close()
        Return buffer
    End Function

    ''' <summary>
    ''' RichTextBox variant; returns True once the PDF is closed and opened. Page one holds the
    ''' header, the information block, the optional header text, the unit image, the text blocks and
    ''' the main-page note at the bottom. Page two holds prices, contact text, notes and trailer,
    ''' and drawing pages may follow. The text boxes are read as LF-separated lines with
    ''' tab-separated fields.
    ''' </summary>
    Public Function MakePrint(ByVal headerInformations As AuxDimPrint(), ByVal header As String, ByVal trailer As String, ByVal TIPO_DATO_DA_STAMPARE As Definitions.DATA_TYPE,
                              ByVal file As String, ByVal txtLeft As RichTextBox, ByVal txtRight1 As RichTextBox, ByVal txtRight2 As RichTextBox, ByVal txtPrices As RichTextBox,
                              ByVal headerText As String, ByVal printDrawing As Boolean, ByVal printNotes As Boolean,
                              ByVal ourRif As String, ByVal COD_STAMPA_BATTERIA As String,
                              ByVal contactTechOffice As String, ByVal notes As String, ByVal mainPageNote As String) As Boolean

        Dim ok As Boolean = False

        Dim passo As Integer = 1
        Dim fs As FileStream = Nothing

        Try

            Dim documento As New Document()
            ' GetTempFileName creates an empty temp file and returns its name; appending ".pdf"
            ' gives a separate path, which FileMode.Create then creates, so that the viewer picks
            ' the PDF association.
            Dim nomeFile As String = Path.GetTempFileName() + ".pdf"
            fs = New FileStream(nomeFile, FileMode.Create)
            ' The writer must be attached before Open, and DirectContent is taken after Open; all
            ' later drawing uses absolute coordinates on it, with the origin at the bottom-left of
            ' the page.
            Dim doc As PdfWriter = PdfWriter.GetInstance(documento, fs)

            documento.Open()
            Dim Dcon As PdfContentByte = doc.DirectContent

            documento.SetPageSize(iTextSharp.text.PageSize.A4)
            Dim img As Image
            Dim yBase As Integer = yStart  'La stampa parte a 725

            Dim p As Double = 0


            ' Exchanger layout (DRY or CONDENSER): image at the lower left and text stacked at x
            ' 300. Every other type uses the centred image and the two-column layout of the Else
            ' branch.
            If TIPO_DATO_DA_STAMPARE = Definitions.DATA_TYPE.DRY Or TIPO_DATO_DA_STAMPARE = Definitions.DATA_TYPE.CONDENSER Then 'scambiatore
                passo = 2

                p = 48

                ' Order matters: PrintHeader draws the branding and the rule at 735, then
                ' PrintHeaderInformations moves yBase below the information block so that the next
                ' blocks start under it.
                PrintHeader(documento, Dcon)
                PrintHeaderInformations(headerInformations, documento, Dcon, yBase)

                '----------------------------------------------------------
                Dim offsetY As Integer = 0
                ' In VB a Nothing string compares equal to "", so this single test skips both null
                ' and empty values; the same pattern guards contact, notes and trailer below.
                If Not header = Nothing And Not header = "" Then
                    yBase = yBase - 4
                    Dim tmpy As Integer = yBase
                    yBase = WriteText(documento, Dcon, header, font3, 0, yBase, MY_ALIGN.LEFT)

                    DrawLine(documento, Dcon, 0, yBase + 5)

                    ' offsetY is the height the header block took, and it shifts the image and the
                    ' text down. Example: a two-line header starting at 696 ends at 672 (each
                    ' font3 line takes 9.75 + 2, rounded), so offsetY is 24, the image sits at 176
                    ' and the text starts at 626.
                    offsetY = tmpy - yBase
                End If

                yBase = yBase + 10
                ' Drawn right-aligned at a fixed 720 and its return value is dropped, so it never
                ' moves yBase.
                WriteText(documento, Dcon, headerText, font3, 0, 720, MY_ALIGN.RIGHT)

                ' A missing or unreadable image is swallowed by the empty Catch, and the page is
                ' built without it.
                Try
                    img = Image.GetInstance(way + "\REbmp" & file)

                    If file.Equals("\V2x5H.wmf") Or file.Equals("\V2x5H.wmf") Or file.Equals("\V2x5H.wmf") Or file.Equals("\V2x5H.wmf") Then
                        ' ScalePercent takes a percentage, so this one file is drawn at full size
                        ' and all others at 72%.
                        p = 100
                    Else
                        p = 72
                    End If

                    img.ScalePercent(p)

                    ' Fixed bottom-left position; UNDERLYING places the image beneath text drawn
                    ' afterwards.
                    img.SetAbsolutePosition(50, 200 - offsetY)
                    img.Alignment = Image.UNDERLYING

                    documento.Add(img)

                Catch
                End Try

                '----------------------------------------------------------

                passo = 5
                passo = 6
                ' The three text blocks stack in one column at x 300: each Print3Cols call leaves
                ' yBase 14 below its last row, and the next call starts from there.
                yBase = 650 - offsetY
                Print3Cols(txtLeft.Text, documento, Dcon, font4, 300, yBase)
                Print3Cols(txtRight1.Text, documento, Dcon, font4, 300, yBase)
                Print3Cols(txtRight2.Text, documento, Dcon, font4, 300, yBase)

                ' Bottom of the page-one text, kept to place the trailer later.
                Dim lowerY As Integer = yBase

                ' The main-page note goes at the very bottom of page one, 10 points up, in the
                ' small font.
                yBase = 10
                yBase = WriteText(documento, Dcon, mainPageNote, font5, 0, yBase, MY_ALIGN.LEFT)

                yBase = yStart
                ' Everything after this lands on page two, starting again from yStart.
                documento.NewPage()
                'Print 3 Cols
                If GlobalVars.regCtl.RenlaZoEnablePrices Then
                    ' Prices start at the left margin (x 0) in bold, and only when the prices
                    ' option is enabled.
                    Print3Cols(txtPrices.Text, documento, Dcon, font3, 0, yBase)
                End If

                If Not contactTechOffice = Nothing And Not contactTechOffice = "" Then
                    yBase = yBase - 20
                    yBase = WriteText(documento, Dcon, contactTechOffice, font3, 0, yBase, MY_ALIGN.LEFT)
                End If

                If printNotes And Not notes = Nothing And Not notes = "" Then
                    yBase = yBase - 20
                    yBase = WriteText(documento, Dcon, notes, font3, 0, yBase, MY_ALIGN.LEFT)
                End If

                If Not trailer = Nothing And Not trailer = "" Then
                    ' The trailer rule goes 5 above the lower of the page-two cursor and lowerY,
                    ' the page-one text bottom.
                    yBase = Math.Min(yBase, lowerY) + 5
                    yBase = DrawLine(documento, Dcon, 0, yBase)
                    PrintTrailer(trailer, documento, Dcon, yBase - 5)
                End If

                '---------------------------------------------------------------------------------------------------
                passo = 8
                ' Optional appendix: the matching drawing PDF is chosen from ourRif, and its pages
                ' are copied after the printout.
                If printDrawing Then
                    passo = 81
                    ' Only for belnotor installations searching UNIT or BRINE is the drawing
                    ' reference looked up from the print code instead of the ourRif passed in.
                    If GlobalVars.regCtl.RenlaZoPers.ToString.ToLower.StartsWith("belnotor") And (FunzioniUnitSelection.TIPO_DATO_DA_RICERCARE = Definitions.DATA_TYPE.UNIT Or FunzioniUnitSelection.TIPO_DATO_DA_RICERCARE = Definitions.DATA_TYPE.BRINE) Then
                        passo = 82
                        ourRif = FunzioniUnitSelection.CERCA_CODICE_GARDETRO(COD_STAMPA_BATTERIA)
                    Else
                        passo = 83
                    End If

                    Dim stampaRenlazoUnit As String
                    passo = 84
                    ' Builds the drawing name from ourRif using 1-based Mid; the second character
                    ' decides how many characters after position 3 are kept, and x pads the rest.
                    ' Example: "ABCDEFGH" gives "ABxDExxxx", "AVCDEFGH" gives "AVxDEFxxx", and any
                    ' other second character, as in "A1CDEFGH", gives "A1xDEFGxx" plus the sixth
                    ' character of file.
                    If (Mid(ourRif, 2, 1) = "B") Then
                        stampaRenlazoUnit = Left(ourRif, 2) + "x" + Mid(ourRif, 4, 2) + "xxxx"
                    ElseIf (Mid(ourRif, 2, 1) = "V") Then
                        stampaRenlazoUnit = Left(ourRif, 2) + "x" + Mid(ourRif, 4, 3) + "xxx"
                    Else
                        stampaRenlazoUnit = Left(ourRif, 2) + "x" + Mid(ourRif, 4, 4) + "xx" + Mid(file, 6, 1)
                    End If

                    passo = 85

                    Dim nomedisegno As String = way + "\pdf\" + stampaRenlazoUnit + ".pdf"
                    ' A missing drawing file is skipped silently, and the print still succeeds.
                    If System.IO.File.Exists(nomedisegno) Then
                        Dim reader As New PdfReader(nomedisegno)

                        Dim n As Integer = reader.NumberOfPages
                        Dim page As PdfImportedPage
                        Dim rotation As Integer

                        ' SetPageSize takes effect on the next page, so it is set before NewPage;
                        ' this gives each copied page its own size and orientation.
                        For j1 = 1 To n

                            documento.SetPageSize(reader.GetPageSizeWithRotation(j1))
                            documento.NewPage()
                            page = doc.GetImportedPage(reader, j1)
                            rotation = reader.GetPageRotation(j1)

                            ' Each rotation value gets a matrix that turns the imported content to
                            ' fit the rotated page size, and the translation by height or width
                            ' moves it back onto the page after turning about the origin; rotation
                            ' 0 and any unlisted value use the identity.
                            If rotation = 90 Or rotation = -270 Then
                                Dcon.AddTemplate(page, 0, -1.0F, 1.0F, 0, 0, reader.GetPageSizeWithRotation(j1).Height)
                            ElseIf rotation = 270 Or rotation = -90 Then
                                Dcon.AddTemplate(page, 0, 1.0F, -1.0F, 0, reader.GetPageSizeWithRotation(j1).Width, 0)
                            ElseIf rotation = 180 Or rotation = -180 Then
                                Dcon.AddTemplate(page, 1.0F, 0, 0, -1.0F, 0, reader.GetPageSizeWithRotation(j1).Height)
                            Else
                                Dcon.AddTemplate(page, 1.0F, 0, 0, 1.0F, 0, 0)
                            End If
                        Next

                    End If
                    passo = 87
                End If

                passo = 9

            Else

                ' Other types: header as above, then a centred unit image, a rule at 665 and the
                ' text in two columns.
                passo = 1000

                p = 48

                PrintHeader(documento, Dcon)
                PrintHeaderInformations(headerInformations, documento, Dcon, yBase)

                '----------------------------------------------------------
                Dim offsetY As Integer = 0
                If Not header = Nothing And Not header = "" Then
                    yBase = yBase - 4
                    Dim tmpy As Integer = yBase
                    yBase = WriteText(documento, Dcon, header, font3, 0, yBase, MY_ALIGN.LEFT)
                    DrawLine(documento, Dcon, 0, yBase + 5)

                    offsetY = tmpy - yBase
                End If

                yBase = yBase - 10
                WriteText(documento, Dcon, headerText, font3, 0, 720, MY_ALIGN.RIGHT)

                passo = 1001
                'Add the unit Image

                p = 48

                Try
                    ' The unit image is scaled to 48%.
                    img = Image.GetInstance(way + "\REbmp\" & file)
                    img.ScalePercent(p)
                    ' Centred horizontally; vertically its top sits 160 below the top margin, then
                    ' lowered by offsetY. Example on A4 (842 high, iText's default 36 margin) with
                    ' an image 400 pixels high: 842 - 36 - 192 - 160 = 454.
                    img.SetAbsolutePosition((documento.PageSize.Width - img.ScaledWidth) / 2.0F, documento.PageSize.Height - documento.TopMargin - img.Height * p / 100 - 160 - offsetY)
                    img.Alignment = Image.UNDERLYING
                    documento.Add(img)

                Catch

                End Try


                '--------------------------------------------------------
                passo = 1002
                DrawLine(documento, Dcon, 0, 665)

                passo = 1003

                passo = 1004
                yBase = 470 - offsetY
                ' txtLeft goes at fixed offsets from the margin, and txtRight1 and txtRight2 go
                ' from half the page width; A4's 595 halves to 297.5, which becomes 298 when
                ' passed to the Integer parameter.
                Print3Cols(txtLeft.Text, txtRight1.Text, txtRight2.Text, documento, Dcon, font4, documento.PageSize.Width / 2, yBase)

                yBase = 10
                yBase = WriteText(documento, Dcon, mainPageNote, font5, 0, yBase, MY_ALIGN.LEFT)

                yBase = yStart
                documento.NewPage()
                'Print 3 Cols
                If GlobalVars.regCtl.RenlaZoEnablePrices Then
                    Print3Cols(txtPrices.Text, documento, Dcon, font3, 0, yBase)
                End If

                If Not contactTechOffice = Nothing And Not contactTechOffice = "" Then
                    yBase = yBase - 20
                    yBase = WriteText(documento, Dcon, contactTechOffice, font3, 0, yBase, MY_ALIGN.LEFT)
                End If

                If printNotes And Not notes = Nothing And Not notes = "" Then
                    yBase = yBase - 20
                    yBase = WriteText(documento, Dcon, notes, font3, 0, yBase, MY_ALIGN.LEFT)
                End If

                If Not trailer = Nothing And Not trailer = "" Then
                    ' Unlike the exchanger layout, the trailer follows directly under the last
                    ' page-two block.
                    yBase = DrawLine(documento, Dcon, 0, yBase)
                    PrintTrailer(trailer, documento, Dcon, yBase - 5)
                End If
                '---------------------------------------------------------------------------------------------------
            End If
            documento.NewPage()
            ' Close finishes the PDF and, with the writer's default settings, also closes fs, so
            ' the file is complete before the viewer opens it.
            documento.Close()

            ' Opens the file with whatever application the shell associates with .pdf.
            Process.Start(nomeFile)
            ok = True

        Catch ex As Exception
            ' Any failure closes the stream, shows the full exception text and returns False; the
            ' temporary file stays on disk.
            If fs IsNot Nothing Then fs.Close()
            MessageBox.Show(ex.ToString())
        End Try

        Return ok

    End Function

    ''' <summary>
    ''' Array variant of MakePrint with the same two layouts, but the body rows come from
    ''' AuxDimPrint arrays through PrintValues, which also moves the prices to a new page; contact,
    ''' notes and trailer then follow the prices.
    ''' </summary>
    Public Function MakePrint(ByVal headerInformations As AuxDimPrint(), ByVal header As String, ByVal trailer As String, ByVal TIPO_DATO_DA_STAMPARE As Definitions.DATA_TYPE,
                              ByVal file As String, ByVal arrLeft As AuxDimPrint(), ByVal arrRight As AuxDimPrint(),
                              ByVal arrPrices As AuxDimPrint(), ByVal headerText As String, ByVal printDrawing As Boolean, ByVal printNotes As Boolean,
                              ByVal ourRif As String, ByVal COD_STAMPA_BATTERIA As String,
                              ByVal contactTechOffice As String, ByVal notes As String, ByVal mainPageNote As String) As Boolean

        Dim ok As Boolean = False

        Dim passo As Integer = 1
        Dim fs As FileStream = Nothing

        Try

            Dim documento As New Document()
            Dim nomeFile As String = Path.GetTempFileName() + ".pdf"
            fs = New FileStream(nomeFile, FileMode.Create)
            Dim doc As PdfWriter = PdfWriter.GetInstance(documento, fs)

            documento.Open()
            Dim Dcon As PdfContentByte = doc.DirectContent

            documento.SetPageSize(iTextSharp.text.PageSize.A4)
            Dim img As Image
            Dim yBase As Integer = yStart  'La stampa parte a 725

            Dim p As Double = 0


            If TIPO_DATO_DA_STAMPARE = Definitions.DATA_TYPE.DRY Or TIPO_DATO_DA_STAMPARE = Definitions.DATA_TYPE.CONDENSER Then 'scambiatore
                passo = 2

                p = 48

                PrintHeader(documento, Dcon)
                PrintHeaderInformations(headerInformations, documento, Dcon, yBase)

                '----------------------------------------------------------
                Dim offsetY As Integer = 0
                If Not header = Nothing And Not header = "" Then
                    yBase = yBase - 4
                    Dim tmpy As Integer = yBase
                    yBase = WriteText(documento, Dcon, header, font3, 0, yBase, MY_ALIGN.LEFT)

                    DrawLine(documento, Dcon, 0, yBase + 5)

                    offsetY = tmpy - yBase
                End If

                yBase = yBase + 10
                WriteText(documento, Dcon, headerText, font3, 0, 720, MY_ALIGN.RIGHT)

                Try
                    img = Image.GetInstance(way + "\REbmp" & file)

                    If file.Equals("\V2x5H.wmf") Or file.Equals("\V2x5H.wmf") Or file.Equals("\V2x5H.wmf") Or file.Equals("\V2x5H.wmf") Then
                        p = 100
                    Else
                        p = 72
                    End If

                    img.ScalePercent(p)

                    img.SetAbsolutePosition(50, 200 - offsetY)
                    img.Alignment = Image.UNDERLYING

                    documento.Add(img)

                Catch
                End Try

                '----------------------------------------------------------
                passo = 5

                passo = 6
                ' Here the main-page note is drawn before the values, because PrintValues starts
                ' the next page on its own.
                yBase = 10
                yBase = WriteText(documento, Dcon, mainPageNote, font5, 0, yBase, MY_ALIGN.LEFT)

                yBase = 650 - offsetY
                ' yBase is passed ByRef and comes back as the cursor after the last price line;
                ' with no prices it comes back at the row end from page one, while drawing
                ' continues on the new page.
                PrintValues(documento, Dcon, 0, 300, 0, yBase, arrLeft, arrRight, arrPrices, yStart)

                If Not contactTechOffice = Nothing And Not contactTechOffice = "" Then
                    yBase = yBase - 20
                    yBase = WriteText(documento, Dcon, contactTechOffice, font3, 0, yBase, MY_ALIGN.LEFT)
                End If

                If printNotes And Not notes = Nothing And Not notes = "" Then
                    yBase = yBase - 20
                    yBase = WriteText(documento, Dcon, notes, font3, 0, yBase, MY_ALIGN.LEFT)
                End If

                If Not trailer = Nothing And Not trailer = "" Then
                    yBase = DrawLine(documento, Dcon, 0, yBase)
                    PrintTrailer(trailer, documento, Dcon, yBase - 5)
                End If

                '---------------------------------------------------------------------------------------------------
                passo = 8
                If printDrawing Then
                    passo = 81
                    If GlobalVars.regCtl.RenlaZoPers.ToString.ToLower.StartsWith("belnotor") And (FunzioniUnitSelection.TIPO_DATO_DA_RICERCARE = Definitions.DATA_TYPE.UNIT Or FunzioniUnitSelection.TIPO_DATO_DA_RICERCARE = Definitions.DATA_TYPE.BRINE) Then
                        passo = 82
                        ourRif = FunzioniUnitSelection.CERCA_CODICE_GARDETRO(COD_STAMPA_BATTERIA)
                    Else
                        passo = 83
                    End If

                    Dim stampaRenlazoUnit As String
                    passo = 84
                    If (Mid(ourRif, 2, 1) = "B") Then
                        stampaRenlazoUnit = Left(ourRif, 2) + "x" + Mid(ourRif, 4, 2) + "xxxx"
                    ElseIf (Mid(ourRif, 2, 1) = "V") Then
                        stampaRenlazoUnit = Left(ourRif, 2) + "x" + Mid(ourRif, 4, 3) + "xxx"
                    Else
                        stampaRenlazoUnit = Left(ourRif, 2) + "x" + Mid(ourRif, 4, 4) + "xx" + Mid(file, 6, 1)
                    End If

                    passo = 85

                    ' There is no existence check here: a missing drawing raises into the outer
                    ' Catch, which shows the error and returns False.
                    Dim reader As New PdfReader(way + "\pdf\" + stampaRenlazoUnit + ".pdf")

                    Dim n As Integer = reader.NumberOfPages
                    Dim page As PdfImportedPage
                    Dim rotation As Integer

                    For j1 = 1 To n

                        documento.SetPageSize(reader.GetPageSizeWithRotation(j1))
                        documento.NewPage()
                        page = doc.GetImportedPage(reader, j1)
                        rotation = reader.GetPageRotation(j1)

                        If rotation = 90 Or rotation = -270 Then
                            Dcon.AddTemplate(page, 0, -1.0F, 1.0F, 0, 0, reader.GetPageSizeWithRotation(j1).Height)
                        ElseIf rotation = 270 Or rotation = -90 Then
                            Dcon.AddTemplate(page, 0, 1.0F, -1.0F, 0, reader.GetPageSizeWithRotation(j1).Width, 0)
                        ElseIf rotation = 180 Or rotation = -180 Then
                            Dcon.AddTemplate(page, 1.0F, 0, 0, -1.0F, 0, reader.GetPageSizeWithRotation(j1).Height)
                        Else
                            Dcon.AddTemplate(page, 1.0F, 0, 0, 1.0F, 0, 0)
                        End If
                    Next
                    passo = 87
                End If

                passo = 9

            Else

                passo = 1000

                p = 48

                PrintHeader(documento, Dcon)
                PrintHeaderInformations(headerInformations, documento, Dcon, yBase)

                '----------------------------------------------------------
                Dim offsetY As Integer = 0
                If Not header = Nothing And Not header = "" Then
                    yBase = yBase - 4
                    Dim tmpy As Integer = yBase
                    yBase = WriteText(documento, Dcon, header, font3, 0, yBase, MY_ALIGN.LEFT)
                    DrawLine(documento, Dcon, 0, yBase + 5)

                    offsetY = tmpy - yBase
                End If

                yBase = yBase - 10
                WriteText(documento, Dcon, headerText, font3, 0, 720, MY_ALIGN.RIGHT)

                passo = 1001
                'Add the unit Image

                p = 48

                Try
                    img = Image.GetInstance(way + "\REbmp\" & file)
                    img.ScalePercent(p)
                    img.SetAbsolutePosition((documento.PageSize.Width - img.ScaledWidth) / 2.0F, documento.PageSize.Height - documento.TopMargin - img.Height * p / 100 - 160 - offsetY)
                    img.Alignment = Image.UNDERLYING
                    documento.Add(img)

                Catch

                End Try


                '--------------------------------------------------------
                passo = 1002
                DrawLine(documento, Dcon, 0, 665)

                passo = 1003

                passo = 1004
                yBase = 10
                yBase = WriteText(documento, Dcon, mainPageNote, font5, 0, yBase, MY_ALIGN.LEFT)

                yBase = 470 - offsetY
                ' Right column at half the page width, 298 on A4 after conversion to Integer.
                PrintValues(documento, Dcon, 0, documento.PageSize.Width / 2, 0, yBase, arrLeft, arrRight, arrPrices, yStart)

                If Not contactTechOffice = Nothing And Not contactTechOffice = "" Then
                    yBase = yBase - 20
                    yBase = WriteText(documento, Dcon, contactTechOffice, font3, 0, yBase, MY_ALIGN.LEFT)
                End If

                If printNotes And Not notes = Nothing And Not notes = "" Then
                    yBase = yBase - 20
                    yBase = WriteText(documento, Dcon, notes, font3, 0, yBase, MY_ALIGN.LEFT)
                End If

                If Not trailer = Nothing And Not trailer = "" Then
                    yBase = DrawLine(documento, Dcon, 0, yBase)
                    PrintTrailer(trailer, documento, Dcon, yBase - 5)
                End If
                '---------------------------------------------------------------------------------------------------
            End If
            documento.NewPage()
            documento.Close()

            Process.Start(nomeFile)
            ok = True

        Catch ex As Exception
            If fs IsNot Nothing Then fs.Close()
            MessageBox.Show(ex.ToString())
        End Try

        Return ok

    End Function

    ''' <param name="xLeft">left horizontal coordinate</param>  
    ''' <param name="xRight">right horizontal coordinate</param> 
    ''' <param name="y">vertical coordinate</param>     
    ''' <param name="yStart">vertical coordinate where to setup the page</param> 
    Private Sub PrintValues(ByVal doc As Document, ByVal cb As PdfContentByte, ByRef xLeft As Integer, ByRef xRight As Integer, ByRef xPrices As Integer, ByRef y As Integer, ByVal arrLeft As AuxDimPrint(), ByVal arrRight As AuxDimPrint(), ByVal arrPrices As AuxDimPrint(), ByVal yStart As Integer)

        ' Prints two columns of rows side by side, one 14-point row per index. It then always
        ' starts a new page and lists the lines of the price headers at xPrices.
        Dim k As Integer = 0
        Dim offsetHeader As Integer = 0

        Dim xStart As Integer = 20
        Dim xOffset As Integer = 160

        ' Rows run to the length of the longer array; an index past the shorter one throws inside
        ' the Try blocks below, which leaves that side blank for the row. Example: 3 left and 5
        ' right rows take 5 rows and move y from 650 to 580.
        Dim len As Integer = Math.Max(arrLeft.Length, arrRight.Length)
        Dim yTemp As Integer = y


        For k = 0 To len - 1

            ' The page check comes before the row, so a row never starts at or below 0; the new
            ' page restarts at 800.
            If y <= 0 Then
                doc.NewPage()
                y = 800
            End If
            Try
                ' Type decides the layout: DATA puts the header at the column start and the value
                ' 160 in; END_TITLE indents the header by 20; TITLE uses the bold font for the
                ' header; SPACE only takes up the row.
                Select Case arrLeft(k).Type
                    Case AuxDimPrintType.DATA
                        WriteText(doc, cb, arrLeft(k).Header, font4, xLeft, y, MY_ALIGN.LEFT)
                        WriteText(doc, cb, arrLeft(k).Value, font4, xLeft + xOffset, y, MY_ALIGN.LEFT)

                    Case AuxDimPrintType.END_TITLE
                        WriteText(doc, cb, arrLeft(k).Header, font4, xLeft + xStart, y, MY_ALIGN.LEFT)
                        WriteText(doc, cb, arrLeft(k).Value, font4, xLeft + xOffset, y, MY_ALIGN.LEFT)

                    Case AuxDimPrintType.SPACE
                        WriteText(doc, cb, "", font4, xLeft, y, MY_ALIGN.LEFT)

                    Case AuxDimPrintType.TITLE
                        WriteText(doc, cb, arrLeft(k).Header, font3, xLeft, y, MY_ALIGN.LEFT)
                        WriteText(doc, cb, arrLeft(k).Value, font4, xLeft + xOffset, y, MY_ALIGN.LEFT)

                End Select
            Catch ex As Exception
            End Try

            Try
                Select Case arrRight(k).Type
                    Case AuxDimPrintType.DATA
                        WriteText(doc, cb, arrRight(k).Header, font4, xRight, y, MY_ALIGN.LEFT)
                        WriteText(doc, cb, arrRight(k).Value, font4, xRight + xOffset, y, MY_ALIGN.LEFT)

                    Case AuxDimPrintType.END_TITLE
                        WriteText(doc, cb, arrRight(k).Header, font4, xRight + xStart, y, MY_ALIGN.LEFT)
                        WriteText(doc, cb, arrRight(k).Value, font4, xRight + xOffset, y, MY_ALIGN.LEFT)

                    Case AuxDimPrintType.SPACE
                        WriteText(doc, cb, "", font4, xRight, y, MY_ALIGN.LEFT)

                    Case AuxDimPrintType.TITLE
                        WriteText(doc, cb, arrRight(k).Header, font3, xRight, y, MY_ALIGN.LEFT)
                        WriteText(doc, cb, arrRight(k).Value, font4, xRight + xOffset, y, MY_ALIGN.LEFT)

                End Select
            Catch ex As Exception

            End Try

            y = y - 14
        Next


        ' The new page is started even when arrPrices is empty.
        doc.NewPage()
        If arrPrices.Length > 0 Then
            ' Prices start one row under yStart, because y is lowered before each line: with
            ' yStart 725 the first line sits at 711.
            y = yStart
            Dim th As String()
            Dim ss As String = ""
            For k = 0 To arrPrices.Length - 1
                ' A price header may hold several lines; it is split on CR or LF and blank pieces
                ' are skipped, so a CRLF does not add an empty row.
                th = arrPrices(k).Header.Split(ControlChars.Cr, ControlChars.Cr, ControlChars.Cr, ControlChars.Lf)
                ss = ""
                Try
                    For Each ss In th
                        If ss.Trim <> "" Then

                            y = y - 14
                            If y <= 0 Then
                                doc.NewPage()
                                y = 800
                            End If

                            WriteText(doc, cb, ss, font3, xPrices, y, MY_ALIGN.LEFT)

                        End If

                    Next


                Catch ex As Exception
                End Try
            Next
        End If

    End Sub

    ''' <summary>
    ''' Draws a horizontal rule between the left and right margins at y, moving to a new page first
    ''' when y is at or below 0. It returns the y actually used, so callers keep their cursor in
    ''' step after a break.
    ''' </summary>
    Private Function DrawLine(ByVal doc As Document, ByVal cb As PdfContentByte, ByVal x As Integer, ByVal y As Integer) As Integer
        If y <= 0 Then
            doc.NewPage()
            y = 800
        End If

        cb.MoveTo(doc.LeftMargin, y)
        cb.LineTo(doc.PageSize.Width - doc.RightMargin, y)
        cb.Stroke()

        Return y
    End Function

    ''' <summary>
    ''' Splits text on CR and draws each piece as one line at y, either from the left margin plus
    ''' xDiff or right-aligned to the right margin and then shifted by xDiff. Returns the baseline
    ''' for the next line: each line lowers y by the font size + 2, rounded to Integer, so
    ''' 9.75-point lines from 700 give 688 and then 676. No page break happens here; callers check
    ''' for y &lt;= 0.
    ''' </summary>
    Private Function WriteText(ByVal doc As Document, ByVal cb As PdfContentByte, ByVal text As String, ByVal font As Font, ByVal xDiff As Integer, ByVal y As Integer, ByVal align As MY_ALIGN) As Integer
        Dim s() As String
        s = text.Split(ControlChars.Cr)

        Dim str As String
        For Each str In s
            cb.BeginText()

            ' The font must be set before measuring, because GetEffectiveStringWidth uses the
            ' content byte's current font for right alignment.
            cb.SetFontAndSize(font.GetCalculatedBaseFont(True), font.Size)

            Dim startx As Single
            If align = MY_ALIGN.LEFT Then
                startx = doc.LeftMargin + xDiff
            Else
                startx = doc.PageSize.Width - doc.RightMargin - cb.GetEffectiveStringWidth(str, True) + xDiff
            End If

            ' The alignment is already built into startx, so the text is always placed with
            ' ALIGN_LEFT.
            cb.ShowTextAligned(PdfContentByte.ALIGN_LEFT, str, startx, y, 0)
            cb.EndText()

            y = y - font.Size - 2
        Next
        Return y
    End Function

    ''' <summary>
    ''' Prints text line by line (split on LF), each line split on tabs into columns at x, x+100,
    ''' x+165, x+200, x+250 and x+300 from the left margin. y is ByRef and ends 14 below the last
    ''' row, so consecutive calls stack. A line with more than six tab fields raises an index error
    ''' to the caller.
    ''' </summary>
    Private Sub Print3Cols(ByVal text As String, ByVal doc As Document, ByVal cb As PdfContentByte, ByVal font As Font, ByRef x As Integer, ByRef y As Integer)
        Dim jj As Integer = 0

        Dim k As Integer = 0

        Dim s() As String
        s = text.Split(ControlChars.Lf)

        Dim sp(5) As Integer
        sp(0) = x
        sp(1) = x + 100
        sp(2) = x + 165
        sp(3) = x + 200
        sp(4) = x + 250
        sp(5) = x + 300

        Dim ss() As String

        For k = 0 To s.Length - 1
            ss = (s(k)).Split(ControlChars.Tab.ToString)
            For jj = 0 To ss.Length - 1
                If y <= 0 Then
                    doc.NewPage()
                    y = 800
                End If
                ' Trim also strips a CR left at the end of a line split on LF.
                WriteText(doc, cb, ss(jj).Trim, font, sp(jj), y, MY_ALIGN.LEFT)

            Next
            y = y - 14
        Next
    End Sub

    ''' <summary>
    ''' Two-column version: text1 fills the left column at fixed offsets 0 to 300 from the margin,
    ''' and text2 and text3, joined by LF, fill the right column from x. Both sides share one row
    ''' index and one y, so row k of each side prints on the same line; once a side runs out, its
    ''' index error is caught and that side stays blank.
    ''' </summary>
    Private Sub Print3Cols(ByVal text1 As String, ByVal text2 As String, ByVal text3 As String, ByVal doc As Document, ByVal cb As PdfContentByte, ByVal font As Font, ByRef x As Integer, ByRef y As Integer)
        Dim jj As Integer = 0
        Dim k As Integer = 0
        Dim st As String = text2 + ControlChars.Lf + text3

        Dim s() As String
        s = text1.Split(ControlChars.Lf)

        Dim s2() As String
        s2 = st.Split(ControlChars.Lf)

        Dim sp(5) As Integer
        sp(0) = 0
        sp(1) = 100
        sp(2) = 150
        sp(3) = 200
        sp(4) = 250
        sp(5) = 300


        Dim sp2(5) As Integer
        sp2(0) = x
        sp2(1) = x + 100
        sp2(2) = x + 150
        sp2(3) = x + 200
        sp2(4) = x + 250
        sp2(5) = x + 300

        Dim ss() As String
        Dim ss2() As String

        ' The row count follows the longer side, and y drops 14 per row.
        Dim MaxVal As Integer = Math.Max(s.Length, s2.Length)
        Dim ytemp As Integer = y

        For k = 0 To MaxVal - 1

            Try

                ss = (s(k)).Split(ControlChars.Tab.ToString)
                For jj = 0 To ss.Length - 1
                    If y <= 0 Then
                        doc.NewPage()
                        y = 800
                    End If
                    WriteText(doc, cb, ss(jj).Trim, font, sp(jj), y, MY_ALIGN.LEFT)

                Next
            Catch

            End Try

            Try

                ss2 = (s2(k)).Split(ControlChars.Tab.ToString)
                For jj = 0 To ss2.Length - 1
                    If y <= 0 Then
                        doc.NewPage()
                        y = 800
                    End If
                    WriteText(doc, cb, ss2(jj).Trim, font, sp2(jj), y, MY_ALIGN.LEFT)

                Next
                ytemp = ytemp - 14
            Catch

            End Try

            y = y - 14
        Next
    End Sub

    ''' <summary>
    ''' One printable row: header text, value text and a Type that each printer reads in its own
    ''' way.
    ''' </summary>
    Public Structure AuxDimPrint
        Public Header As String
        Public Value As String
        Public Type As AuxDimPrintType
    End Structure

    ''' <summary>
    ''' TITLE is 0, so a default AuxDimPrint counts as a title. END_TITLE goes to the right-hand
    ''' block in PrintHeaderInformations and is indented in PrintValues (by 20) and in PrintDim2Cols
    ''' (by 10).
    ''' </summary>
    Public Enum AuxDimPrintType
        TITLE
        DATA
        END_TITLE
        SPACE
    End Enum

    ''' <summary>
    ''' WriteText treats any value other than LEFT as right alignment.
    ''' </summary>
    Private Enum MY_ALIGN
        LEFT = 1
        RIGHT = 2
    End Enum


    ''' <summary>
    ''' Branding is chosen by the lowercased prefix of RenlaZoPers. Every branch must set img,
    ''' because it is added after the If. A missing logo file throws to the caller.
    ''' </summary>
    Public Sub PrintHeader(ByVal document As Document, ByVal cb As PdfContentByte)
        Dim img As Image
        ' The 48% default is kept by the one branch that sets no scale of its own.
        Dim p As Double = 48
        'Print header image

        'Recupero immagine di intestazione dimensionale
        If GlobalVars.regCtl.RenlaZoPers.ToString.ToLower.StartsWith("pelvavik") Then
            img = Image.GetInstance(way & "\REbmp\teldedex.gif")
            p = 64
            img.ScalePercent(p)
            ' Centred at the very top edge, ignoring the top margin: y is the page height minus
            ' the scaled height.
            img.SetAbsolutePosition((document.PageSize.Width - img.ScaledWidth) / 2, document.PageSize.Height - img.Height * p / 100.0)
            img.Alignment = Image.UNDERLYING

        ElseIf GlobalVars.regCtl.RenlaZoPers.ToString.ToLower.StartsWith("brivetec") Then
            ' These paragraphs enter the document flow from the top margin, while the logo is
            ' placed absolutely with its top-right corner on the margins.
            document.Add(New Paragraph(New Phrase("<<NORDLINE>>", font1)))
            document.Add(New Paragraph(New Phrase("000000 Sample City, Example Street 1, bld. 1", font2)))
            document.Add(New Paragraph(New Phrase("Phone +7 000 000-00-00, +7 000 000-00-01", font2)))
            document.Add(New Paragraph(New Phrase("Fax +7 000 000-00-02 www.nordline.example", font2)))
            img = Image.GetInstance(way & "\REbmp\logo.gif")

            p = 25
            img.ScalePercent(p)
            img.SetAbsolutePosition(document.PageSize.Width - document.RightMargin - img.ScaledWidth, document.PageSize.Height - document.TopMargin - img.Height * p / 100.0)
            img.Alignment = Image.UNDERLYING

        ElseIf GlobalVars.regCtl.RenlaZoPers.ToString.ToLower.StartsWith("4d") Then
            document.Add(New Paragraph(New Phrase("Example Heat Exchangers Ltd", font1)))
            document.Add(New Paragraph(New Phrase("Unit 1 Sample Park, Example Road, Sampletown, AB1 2CD", font2)))
            document.Add(New Paragraph(New Phrase("(t): +44 0000 000000 (f): +44 0000 000001 (m): +44 0000 000002", font2)))
            document.Add(New Paragraph(New Phrase("(e): sales@heatx.example (w): www.heatx.example", font2)))
            img = Image.GetInstance(way & "\REbmp\4D.png")

            p = 15
            img.ScalePercent(p)
            img.SetAbsolutePosition(document.PageSize.Width - document.RightMargin - img.ScaledWidth, document.PageSize.Height - document.TopMargin - img.Height * p / 100.0)
            img.Alignment = Image.UNDERLYING

        ElseIf GlobalVars.regCtl.RenlaZoPers.ToString.ToLower.StartsWith("alteno") Then
            img = Image.GetInstance(way & "\REbmp\Alteno.png")

            p = 60
            img.ScalePercent(p)
            ' Centred, with its top 10 points below the page edge.
            img.SetAbsolutePosition((document.PageSize.Width - img.ScaledWidth) / 2, document.PageSize.Height - img.Height * p / 100.0 - 10)
            img.Alignment = Image.UNDERLYING
        ElseIf GlobalVars.regCtl.RenlaZoPers.ToString.ToLower.StartsWith("telvavik") Then
            img = Image.GetInstance(way & "\REbmp\SelmeNex.png")

            p = 35
            img.ScalePercent(p)
            img.SetAbsolutePosition((document.PageSize.Width - img.ScaledWidth) / 2, document.PageSize.Height - img.Height * p / 100.0 - 10)
            img.Alignment = Image.UNDERLYING

        ElseIf GlobalVars.regCtl.RenlaZoPers.ToString.ToLower.StartsWith("belnotor") Then
            img = Image.GetInstance(way & "\REbmp\belnotor.bmp")

            img.ScalePercent(p)
            img.SetAbsolutePosition(document.LeftMargin, document.PageSize.Height - document.TopMargin - img.Height * p / 100.0)
            img.Alignment = Image.UNDERLYING
            ' Address lines are drawn directly at 750 and 740, beside the logo at the top left.
            Dim yWrite As Integer = 750
            WriteText(document, cb, "Sample Street 1; 00-000 Sampletown", font2, 0, yWrite, MY_ALIGN.LEFT)
            yWrite = yWrite - 10
            WriteText(document, cb, "Tel. 000 000 00 00; Fax 000 000 00 01; info@coolsys.example; www.coolsys.example", font2, 0, yWrite, MY_ALIGN.LEFT)
        Else

            p = 40
            document.Add(New Paragraph(New Phrase("Example Thermal Ltd.", font1)))
            document.Add(New Paragraph(New Phrase("00000 Sample Town (XX)", font2)))
            document.Add(New Paragraph(New Phrase("Tel.: +00 0000 000000 - Fax: +00 0000 000001", font2)))
            document.Add(New Paragraph(New Phrase("http: www.thermal.example - e-mail: info@thermal.example", font2)))
            img = Image.GetInstance(way & "\REbmp\REhigh.bmp")
            img.ScalePercent(p)
            img.SetAbsolutePosition(document.PageSize.Width - document.RightMargin - img.ScaledWidth, document.PageSize.Height - document.TopMargin - img.Height * p / 100.0)
            img.Alignment = Image.UNDERLYING

        End If

        ' Added after the branch with UNDERLYING set, so later text may overlap it; the rule at
        ' 735 separates the header from the body, which starts at yStart 725.
        document.Add(img)
        DrawLine(document, cb, 0, 735)


    End Sub

    ''' <param name="y">vertical coordinate where to setup the page</param> 
    Public Sub PrintHeaderInformations(ByVal headerInformations As AuxDimPrint(), ByVal document As Document, ByVal cb As PdfContentByte, ByRef y As Integer)

        ' Left entries print the header at the margin and the value 100 in, and advance y.
        ' END_TITLE entries form a right-hand block on a separate cursor that starts 12 lower, so
        ' they do not move y. Example: from 725, y becomes 720; one DATA entry prints at 720 and
        ' leaves y at 708, and the closing rule is drawn at 713.
        y = y - 5
        Dim tempy As Integer = y - 12


        Dim i As Integer

        For i = 0 To headerInformations.Length - 1
            If headerInformations(i).Type = AuxDimPrintType.END_TITLE Then
                Dim st As String = headerInformations(i).Header + " " + headerInformations(i).Value
                ' Places the string so that it ends at the right margin when both margins are
                ' equal: left margin + (width - 2 x right margin - text width). The width is
                ' measured with the font an earlier WriteText last set on cb, which may not be
                ' font4.
                Dim startposx As Integer = document.PageSize.Width - (2 * document.RightMargin) - cb.GetEffectiveStringWidth(st, True)
                ' Each END_TITLE entry is preceded by a line with the program name and version.
                tempy = WriteText(document, cb, "RENLAZO " + VersionInfo.Version, font4, startposx, tempy, MY_ALIGN.LEFT)
                tempy = WriteText(document, cb, st, font4, startposx, tempy, MY_ALIGN.LEFT)
            Else
                WriteText(document, cb, headerInformations(i).Header, font4, 0, y, MY_ALIGN.LEFT)
                y = WriteText(document, cb, headerInformations(i).Value, font4, 100, y, MY_ALIGN.LEFT)
            End If

        Next

        ' The rule sits 5 above the cursor, just under the last left-hand line.
        DrawLine(document, cb, 0, y + 5)

    End Sub

#Region "Dimensional print"

    ''' <summary>
    ''' Array variant of the dimensional sheet: header, information block, optional header text,
    ''' input rows in two columns, a rule, output rows in two columns, a right-aligned total and the
    ''' trailer. On failure the stream is closed and nothing is shown.
    ''' </summary>
    Public Function MakeDimPrint(ByVal headerInformations As AuxDimPrint(), ByVal header As String, ByVal trailer As String, ByVal inputTitle As String, ByVal inputValues As AuxDimPrint(), ByVal outputTile As String, ByVal outputValues As AuxDimPrint(), ByVal totalTitle As String, ByVal totalValue As String) As Boolean

        Dim ok As Boolean = False
        Dim fs As FileStream = Nothing

        Try

            Dim documento As New Document()
            Dim nomeFile As String = Path.GetTempFileName() + ".pdf"
            fs = New FileStream(nomeFile, FileMode.Create)
            Dim doc As PdfWriter = PdfWriter.GetInstance(documento, fs)

            documento.Open()
            Dim cb As PdfContentByte = doc.DirectContent

            documento.SetPageSize(iTextSharp.text.PageSize.A4)

            PrintHeader(documento, cb)

            ' Registers a named local destination "Header" on the current page.
            cb.LocalDestination("Header", New PdfDestination(PdfDestination.XYZ, -1.0F, 300.0F, 0.0F))

            Dim y As Integer = 725

            '-------------------------------------------
            PrintHeaderInformations(headerInformations, documento, cb, y)

            '---------------------------------------------
            If Not header = Nothing And Not header = "" Then
                y = y - 4
                y = WriteText(documento, cb, header, font3, 0, y, MY_ALIGN.LEFT)
                DrawLine(documento, cb, 0, y + 5)
                y = y - 4
            End If


            '--------------------------------------------------------
            y = y - 10
            y = WriteText(documento, cb, inputTitle, font3, 0, y, MY_ALIGN.LEFT)

            y = y - 10 'aggiunto per stacco dal titolo
            ' The first Length \ 2 input rows go left and the rest go right; the returned cursor
            ' is where the last row ended, which is the bottom of the right column.
            y = PrintDim2Cols(documento, cb, inputValues, y, inputValues.Length \ 2)

            DrawLine(documento, cb, 0, y)
            '--------------------------------------------------------
            y = y - 20
            y = WriteText(documento, cb, outputTile, font3, 0, y, MY_ALIGN.LEFT)

            y = y - 10 'aggiunto per stacco dal titolo
            ' Outputs put two more rows on the left: 10 rows give 7 on the left and 3 on the
            ' right.
            y = PrintDim2Cols(documento, cb, outputValues, y, outputValues.Length \ 2 + 2)

            y = y - 40
            y = WriteText(documento, cb, totalTitle & " " & totalValue, font3, 0, y, MY_ALIGN.RIGHT)

            y = y - 10

            DrawLine(documento, cb, 0, y)
            y = y - 10


            PrintTrailer(trailer, documento, cb, y)


            ok = True


            ' Close writes out the PDF; a failure here or in Process.Start still goes to the
            ' Catch.
            documento.Close()

            Process.Start(nomeFile)

        Catch ex As Exception
            If fs IsNot Nothing Then fs.Close()
        End Try

        Return ok

    End Function

    ''' <summary>
    ''' Lowers y by 4, then splits the trailer on CR only, because CChar keeps just the first
    ''' character of CrLf. Each line is written in bold, with a new page at 800 after any line that
    ''' reaches 0, and a rule is drawn 5 above the final cursor. An empty or Nothing trailer draws
    ''' nothing, not even the rule.
    ''' </summary>
    Private Sub PrintTrailer(ByVal trailer As String, ByVal document As Document, ByVal cb As PdfContentByte, ByRef y As Integer)
        If Not trailer = Nothing And Not trailer = "" Then
            Dim s() As String
            Dim str As String
            y = y - 4
            s = trailer.Split(CChar(ControlChars.CrLf.ToString))
            For Each str In s
                y = WriteText(document, cb, str, font3, 0, y, MY_ALIGN.LEFT)
                If y <= 0 Then
                    document.NewPage()
                    y = 800
                End If
            Next

            DrawLine(document, cb, 0, y + 5)

        End If
    End Sub

    ''' <summary>
    ''' RichTextBox variant of the dimensional sheet: the same header, then input and output
    ''' sections taken from four text boxes, each drawn as two independent columns. It returns True
    ''' only when the PDF was closed and opened; otherwise the function keeps its default False.
    ''' </summary>
    Public Function MakeDimPrint(ByVal headerInformations As AuxDimPrint(), ByVal header As String, ByVal trailer As String, ByVal inputLeft As RichTextBox, ByVal inputRight As RichTextBox, ByVal outputLeft As RichTextBox, ByVal outputRight As RichTextBox) As Boolean

        Dim fs As FileStream = Nothing
        Try

            Dim documento As New Document()
            Dim nomeFile As String = Path.GetTempFileName() + ".pdf"
            fs = New FileStream(nomeFile, FileMode.Create)
            Dim doc As PdfWriter = PdfWriter.GetInstance(documento, fs)

            documento.Open()
            Dim cb As PdfContentByte = doc.DirectContent

            documento.SetPageSize(iTextSharp.text.PageSize.A4)

            PrintHeader(documento, cb)

            cb.LocalDestination("Header", New PdfDestination(PdfDestination.XYZ, -1.0F, 300.0F, 0.0F))

            Dim y As Integer = 725

            '-------------------------------------------
            PrintHeaderInformations(headerInformations, documento, cb, y)

            '---------------------------------------------
            If Not header = Nothing And Not header = "" Then
                y = y - 4
                y = WriteText(documento, cb, header, font3, 0, y, MY_ALIGN.LEFT)
                DrawLine(documento, cb, 0, y + 5)
                y = y - 4
            End If


            y = y - 10
            '----------------------------------------------------------------------
            Dim y1 As Integer = y
            Dim y2 As Integer = y

            'Input values
            MakeTextBoxPrint(documento, cb, inputLeft, y, 0)

            y2 = y

            y = y1
            ' The right column starts at half the page width, 298 on A4 once converted to Integer.
            MakeTextBoxPrint(documento, cb, inputRight, y, documento.PageSize.Width / 2)

            If y < y2 Then y2 = y

            '-----------------------------------------------------------------
            y = y2 - 20

            DrawLine(documento, cb, 0, y)
            y = y - 20

            y1 = y

            'Output values
            MakeTextBoxPrint(documento, cb, outputLeft, y, 0)

            y2 = y

            y = y1
            MakeTextBoxPrint(documento, cb, outputRight, y, documento.PageSize.Width / 2)

            If y < y2 Then y2 = y

            y = y2 - 20

            DrawLine(documento, cb, 0, y)
            y = y - 5

            PrintTrailer(trailer, documento, cb, y)

            ' Assigning to the function name sets the return value.
            MakeDimPrint = True

            documento.Close()

            Process.Start(nomeFile)

        Catch ex As Exception
            If fs IsNot Nothing Then fs.Close()
        End Try


    End Function


    ''' <summary>
    ''' Splits the text box into lines and writes each one at offsetx. A line with a tab is split at
    ''' the first tab only: the part before goes at offsetx, the rest 180 to the right, and y moves
    ''' by the height of the rest.
    ''' </summary>
    Private Sub MakeTextBoxPrint(ByRef document As Document, ByRef cb As PdfContentByte, ByVal txt As RichTextBox, ByRef y As Integer, ByVal offsetx As Integer)


        Dim arr As New List(Of String)
        Dim s As String = ""

        ' Mono's RichTextBox keeps CRLF where Windows' gives LF: one break each.
        For Each ch As Char In txt.Text.Replace(vbCrLf, vbLf).ToCharArray

            ' Each break character closes the current line, so consecutive breaks produce empty
            ' lines that still take a row.
            If ch.GetHashCode = &HA000A Or ch = vbCr Or ch = vbCrLf Then
                arr.Add(s)
                s = ""
            Else
                s = s + ch

            End If

        Next
        ' Text after the last break is kept, but a trailing break adds no extra empty line.
        If s <> "" Then arr.Add(s)

        For Each s In arr

            If s.Contains(ControlChars.Tab) Then
                Dim pos As Integer = s.IndexOf(ControlChars.Tab.ToString)
                Dim s1 As String = ""
                Dim s2 As String = ""
                s1 = s.Remove(pos)
                ' Everything after the first tab, further tabs included, becomes s2.
                s2 = s.Substring(pos + ControlChars.Tab.ToString.Length)

                WriteText(document, cb, s1, font4, offsetx, y, MY_ALIGN.LEFT)

                y = WriteText(document, cb, s2, font4, offsetx + 180, y, MY_ALIGN.LEFT)
            Else
                y = WriteText(document, cb, s, font4, offsetx, y, MY_ALIGN.LEFT)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Prints rows into two columns: from index colsNrLeft on, rows go to the right column, which
    ''' restarts at the first row's y at half the page width. TITLE rows print only the header;
    ''' other rows print the header (indented 10 for END_TITLE) and the value 170 in. Example: 10
    ''' rows with colsNrLeft 5 put 5 rows on each side; with colsNrLeft 0 every row goes right. No
    ''' page break is done, and the cursor after the last row is returned.
    ''' </summary>
    Private Function PrintDim2Cols(ByVal document As Document, ByVal cb As PdfContentByte, ByVal inputValues As AuxDimPrint(), ByVal y As Integer, ByVal colsNrLeft As Integer) As Integer
        Dim x As Integer

        Dim y1 As Integer = y

        x = 0
        Dim i As Integer = 0

        For i = 0 To inputValues.Length - 1
            If i = colsNrLeft Then
                'se cambio colonna riparto dalla prima riga
                y = y1
                x = document.PageSize.Width / 2
            End If

            If inputValues(i).Type = AuxDimPrintType.TITLE Then
                y = WriteText(document, cb, inputValues(i).Header, font4, x, y, MY_ALIGN.LEFT)
            Else
                Dim offset As Integer = 0
                If inputValues(i).Type = AuxDimPrintType.END_TITLE Then
                    offset = 10
                End If
                WriteText(document, cb, inputValues(i).Header, font4, x + offset, y, MY_ALIGN.LEFT)
                y = WriteText(document, cb, inputValues(i).Value, font4, x + 170, y, MY_ALIGN.LEFT)
            End If
        Next

        Return y

    End Function


#End Region


End Module

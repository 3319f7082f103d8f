' Translates interface text through LanguageFunctions.GetData, which selects a language by a
' numeric index derived from a language name. TranslateForm walks a control tree and replaces each
' control's text with the translation of its Tag, and it renames known DataGridView column
' headers. SetTagForm stores the current text in Tag, so it must run before TranslateForm for Tag
' to hold the source text. The target language is countryLang for the screen or printLang for
' printing.
Imports System.Windows.Forms
Module CommonFuntions
    ''' <summary>
    ''' Maps an exact language name to a numeric index, for example "Deutsch" gives 3; any name not
    ''' listed, including Nothing, falls back to 1.
    ''' </summary>
    Public Function GetLanguageIdx(ByVal Language As String) As Integer
        Select Case Language
            Case "English"
                Return 2
            Case "Deutsch"
                Return 3
            Case "Français"
                Return 4
            Case "Russian"
                Return 5
            Case "Polski"
                Return 6
            Case "Slovensky"
                Return 7
            Case "Other"
                Return 8
            Case "Svenska"
                Return 9
            Case "Espanol"
                Return 10
            Case "Nederlands"
                Return 11
            Case Else
                Return 1
        End Select
    End Function

    Public Function Translate(ByVal TextInEnglishToTranslate As String, ByVal DestinationLang As String) As String
        Translate = LanguageFunctions.GetData(TextInEnglishToTranslate, GetLanguageIdx(DestinationLang))
    End Function

    ''' <summary>
    ''' Keeps the input order; an empty array gives Translated(-1), which is an empty result.
    ''' </summary>
    Public Function TranslateAll(ByVal AllText() As String, ByVal Lang As String) As String()
        Dim Translated(AllText.Length - 1) As String
        Dim i As Integer = 0
        For Each s As String In AllText
            Translated(i) = Translate(s, Lang)
            i = i + 1
        Next
        Return Translated
    End Function

    ''' <summary>
    ''' Descends only into Panel and GroupBox children, so controls nested in other containers are
    ''' left unchanged.
    ''' </summary>
    Public Sub TranslateForm(ByVal form As Control, ByVal WithPrintLang As Boolean)
        If form Is Nothing Then
            Exit Sub
        End If
        Dim ctl As Control = Nothing
        Dim ctl2 As Control = Nothing
        Dim TranslateTo As String
        If WithPrintLang Then
            TranslateTo = printLang
        Else
            TranslateTo = countryLang
        End If
        For Each ctl In form.Controls
            ' Or evaluates both TypeOf tests; a container is recursed into and is then also
            ' handled itself below, for example by its own Tag.
            If TypeOf ctl Is Panel Or TypeOf ctl Is GroupBox Then
                TranslateForm(ctl, WithPrintLang)
            End If
            If TypeOf ctl Is DataGridView Then
                Try
                    For a = 0 To CType(ctl, DataGridView).ColumnCount - 1
                        Try
                            ' Columns are matched by their design-time name in lower case, so the
                            ' designer's default names and the col names map to the same English
                            ' key. Unmatched columns keep their header.
                            Select Case CType(ctl, DataGridView).Columns(a).Name.ToLower
                                Case "coln", "datagridviewtextboxcolumn1" '"num", "n°"
                                    CType(ctl, DataGridView).Columns(a).HeaderText = Translate("n°", TranslateTo)
                                Case "colcode", "datagridviewtextboxcolumn2" '"code"
                                    CType(ctl, DataGridView).Columns(a).HeaderText = Translate("Code", TranslateTo)
                                Case "colworkc", "datagridviewtextboxcolumn3" '"work.c.", "work.c.(kw)"
                                    CType(ctl, DataGridView).Columns(a).HeaderText = Translate("Work.C.(Kw)", TranslateTo)
                                Case "colnomc", "datagridviewtextboxcolumn4" '"nom.c.", "nom.c.(kw)"
                                    CType(ctl, DataGridView).Columns(a).HeaderText = Translate("Nom.C.(Kw)", TranslateTo)
                                Case "coldb", "column1" '"db", "db(a)"
                                    CType(ctl, DataGridView).Columns(a).HeaderText = Translate("db(A)", TranslateTo)
                                Case "colcus" '"c.u.+s"
                                    CType(ctl, DataGridView).Columns(a).HeaderText = Translate("C.U.+S(Euro)", TranslateTo)
                                Case "colcu" '"c.u."
                                    CType(ctl, DataGridView).Columns(a).HeaderText = Translate("C.U.(Euro)", TranslateTo)
                                Case "datagridviewtextboxcolumn7" '"vert", "vert(euro)"
                                    CType(ctl, DataGridView).Columns(a).HeaderText = Translate("VERT(Euro)", TranslateTo)
                                Case "datagridviewtextboxcolumn6" '"horiz", "horiz(euro)"
                                    CType(ctl, DataGridView).Columns(a).HeaderText = Translate("HORIZ(Euro)", TranslateTo)
                                Case "colaircond" '"air(m3/h)"
                                    CType(ctl, DataGridView).Columns(a).HeaderText = Translate("Air(m3/h)", TranslateTo)
                                Case "colair" '"air(m3/h)"
                                    CType(ctl, DataGridView).Columns(a).HeaderText = Translate("Air(m3/h)", TranslateTo)
                                Case "datagridviewtextboxcolumn8" '"pcs", "pcs."
                                    CType(ctl, DataGridView).Columns(a).HeaderText = Translate("Pcs.", TranslateTo)
                                Case Else
                            End Select
                        Catch ex As Exception

                        End Try

                    Next
                Catch ex As Exception

                End Try

            End If
            ' Controls with no Tag or a blank Tag keep their current text.
            If Not (ctl.Tag = Nothing) AndAlso Not ((ctl.Tag.ToString.Trim = "")) Then
                Try
                    ' A PictureBox shows no Text, so its translation is set as its tooltip on
                    ' MainForm.ToolTip1.
                    If TypeOf (ctl) Is PictureBox Then
                        Dim pictureBox As PictureBox = CType(ctl, PictureBox)
                        MainForm.ToolTip1.SetToolTip(ctl, Translate(ctl.Tag.ToString, TranslateTo))
                        pictureBox = Nothing
                    Else
                        ctl.Text = Translate(ctl.Tag.ToString, TranslateTo)
                    End If
                Catch ex As Exception

                End Try
            End If

        Next

    End Sub

    ''' <summary>
    ''' Tags only the control passed in and the Panel and GroupBox controls nested under it; other
    ''' children keep whatever Tag they already had.
    ''' </summary>
    Public Sub SetTagForm(ByVal form As Control)
        If form Is Nothing Then
            Exit Sub
        End If
        Dim ctl As Control = Nothing
        Dim ctl2 As Control = Nothing
        For Each ctl In form.Controls
            If TypeOf ctl Is Panel Or TypeOf ctl Is GroupBox Then
                SetTagForm(ctl)
            End If
        Next

        ' A PictureBox keeps its source text in its tooltip, which TranslateForm later replaces
        ' with the translation.
        If TypeOf (form) Is PictureBox Then
            Dim pictureBox As PictureBox
            pictureBox = form
            form.Tag = MainForm.ToolTip1.GetToolTip(pictureBox)
            pictureBox = Nothing
        Else
            Try
                form.Tag = form.Text
            Catch ex As Exception

            End Try

        End If

    End Sub

End Module

' Translates program strings using a table read from Language.mdb in the startup folder. Init must
' run before GetData. It empties the shared list, opens the connection when needed and turns each
' LANGUAGE row into a Language object. GetData scans that list for the English word held in
' Word(1), optionally narrowed by a context held in Word(0), and returns the column for the
' requested language. Errors in both methods are swallowed.
Imports System.Collections.Generic
Public Class LanguageFunctions

    Private Shared listTranslations As New List(Of Language)
    Private Shared LangDBConnection As System.Data.OleDb.OleDbConnection = Nothing

    Public Shared Sub Init()
        Try
            listTranslations.Clear()

            If LangDBConnection Is Nothing Then
                ' The connection is created only once and reused. The next line reopens it if it
                ' has been closed.
                LangDBConnection = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + System.Windows.Forms.Application.StartupPath + "\Language.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD")
            End If
            If LangDBConnection.State = System.Data.ConnectionState.Closed Then LangDBConnection.Open()

            Dim commandTmp As System.Data.OleDb.OleDbCommand
            commandTmp = New System.Data.OleDb.OleDbCommand("SELECT * FROM [LANGUAGE]", LangDBConnection)

            Dim reader As System.Data.OleDb.OleDbDataReader
            reader = commandTmp.ExecuteReader()
            While reader.Read()
                listTranslations.Add(New Language(reader))
            End While
            reader.Close()
            reader = Nothing

            commandTmp = Nothing
        Catch ex As Exception
        End Try
    End Sub

    'GLD Function that is called by the program - returns the translated string
    Public Shared Function GetData(ByVal englishString As String, ByVal languageIdx As Integer) As String
        Dim out As String = englishString

        Try
            Dim context As String = Nothing
            ' A key such as "Save|File" splits into the word "Save" and the context "File". Only
            ' the first two parts are used.
            If englishString.Contains("|") Then
                context = englishString.Split("|")(1)
                englishString = englishString.Split("|")(0)
                out = englishString
            End If

            ' Index 2 maps to Word(1), the English column, so no search is needed.
            If languageIdx = 2 Then Return out

            ' Matching ignores case, and the first matching row wins.
            For Each t As Language In listTranslations
                ' A row with no English word is skipped.
                If t.Word(1) IsNot Nothing AndAlso t.Word(1).ToLower = englishString.ToLower Then
                    ' word matched

                    If context Is Nothing Then
                        ' languageIdx is one-based, so 3 reads Word(2). A matching row with that
                        ' slot empty yields Nothing.
                        out = t.Word(languageIdx - 1)
                        Exit For
                    Else
                        ' word matched, context matched
                        If context.ToLower = t.Word(0).ToLower Then
                            out = t.Word(languageIdx - 1)
                            Exit For
                        End If
                    End If

                End If
            Next
        Catch ex As Exception
        End Try

        Return out
    End Function

End Class

' Keeps AN_D_COSTO rows in two shared lists, one for dry and one for condenser data, and finds a
' row by series. Init must run for a data type before GetData can return anything for it. Init
' empties that type's list, then refills it from a full read of the table on that type's
' connection.
Imports System.Data.OleDb

Public Class AN_D_COSTOFunctions
	Private Shared listDryAN_D_COSTO As List(Of AN_D_COSTO) = New List(Of AN_D_COSTO)
	Private Shared listCondensersAN_D_COSTO As List(Of AN_D_COSTO) = New List(Of AN_D_COSTO)

	Public Shared Sub Init(ByVal dataType As Definitions.DATA_TYPE)
		Try
			If dataType = Definitions.DATA_TYPE.DRY Then
				listDryAN_D_COSTO.Clear()

			ElseIf dataType = Definitions.DATA_TYPE.CONDENSER Then
				listCondensersAN_D_COSTO.Clear()

			Else
				Exit Sub

			End If

			Dim command As OleDbCommand = New OleDbCommand("SELECT * FROM AN_D_COSTO", Database.GetSingleDBConnection(dataType))
			Dim reader As OleDb.OleDbDataReader = command.ExecuteReader
			Try

				While reader.Read
					If dataType = Definitions.DATA_TYPE.DRY Then
						listDryAN_D_COSTO.Add(New AN_D_COSTO(reader))

					ElseIf dataType = Definitions.DATA_TYPE.CONDENSER Then
						listCondensersAN_D_COSTO.Add(New AN_D_COSTO(reader))

					End If
				End While

			Finally
				' The Finally closes the reader even when a row fails to load; the empty outer
				' Catch then hides the error and leaves a partly filled list.
				reader.Close()
			End Try
			reader = Nothing

			command = Nothing

		Catch ex As Exception
		End Try
	End Sub

	Public Shared Function GetData(ByVal dataType As Definitions.DATA_TYPE, ByVal serie As String) As AN_D_COSTO
		Dim result As AN_D_COSTO = Nothing

		Try
			Dim list As List(Of AN_D_COSTO) = Nothing

			If dataType = Definitions.DATA_TYPE.DRY Then
				list = listDryAN_D_COSTO
			ElseIf dataType = Definitions.DATA_TYPE.CONDENSER Then
				list = listCondensersAN_D_COSTO
			End If

			For Each item As AN_D_COSTO In list
				' The match ignores case, and the first match wins, so a later row with a
				' duplicate series is never returned; with no match the result stays Nothing.
				If item.SERIE.Equals(serie, StringComparison.InvariantCultureIgnoreCase) Then
					result = item
					Exit Try
				End If
			Next

		Catch ex As Exception
		End Try

		Return result
	End Function
End Class

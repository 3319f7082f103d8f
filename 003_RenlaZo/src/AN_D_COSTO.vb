' Holds one row of the AN_D_COSTO table, keyed by SERIE: the constructor reads the series string
' and ten doubles by column name through DbDataFunctions, from a reader already positioned on a
' row.
Imports System.Data.OleDb

Public Class AN_D_COSTO
	Public SERIE As String 'PK
	Public P_RED_V As Double
	Public S_LNG As Double
	Public S_LRG As Double
	Public S_ALT As Double
	Public S_D_LNG As Double
	Public S_D_LRG As Double
	Public S_DD_LRG As Double
	Public S_H_ALT As Double
	Public S_V_LRG As Double
	Public S_V_ALT As Double

	Public Sub New(ByVal reader As OleDb.OleDbDataReader)
		' A null reader leaves SERIE as Nothing and every numeric field at zero, since the
		' constructor returns before any read.
		If reader Is Nothing Then
			Exit Sub
		End If

		SERIE = DbDataFunctions.GetString("SERIE", reader)
		P_RED_V = DbDataFunctions.GetDouble("P_RED_V", reader)
		S_LNG = DbDataFunctions.GetDouble("S_LNG", reader)
		S_LRG = DbDataFunctions.GetDouble("S_LRG", reader)
		S_ALT = DbDataFunctions.GetDouble("S_ALT", reader)
		S_D_LNG = DbDataFunctions.GetDouble("S_D_LNG", reader)
		S_D_LRG = DbDataFunctions.GetDouble("S_D_LRG", reader)
		S_DD_LRG = DbDataFunctions.GetDouble("S_DD_LRG", reader)
		S_H_ALT = DbDataFunctions.GetDouble("S_H_ALT", reader)
		S_V_LRG = DbDataFunctions.GetDouble("S_V_LRG", reader)
		S_V_ALT = DbDataFunctions.GetDouble("S_V_ALT", reader)
	End Sub
End Class

''' <summary>
''' Holds program-wide state: the active version, one connection field per database, the
''' registration control, the interface and print languages, a timeout and a temperature table.
''' </summary>
Module GlobalVars
    Public Enum VersionType
        Normal = 1
        BelnotorNoPrices = 2
        BelnotorPrices = 3
    End Enum

    Public ActiveVersion As VersionType = VersionType.Normal

    Public ConfDBConnection As System.Data.OleDb.OleDbConnection
    Public DimDBConnection As System.Data.OleDb.OleDbConnection
    Public DryDBConnection As System.Data.OleDb.OleDbConnection
    Public BrineDBConnection As System.Data.OleDb.OleDbConnection
    Public CondenserDBConnection As System.Data.OleDb.OleDbConnection
    Public UnitDBConnection As System.Data.OleDb.OleDbConnection

    Public regCtl As New RegistrationControl.RegistrationControl
    Public countryLang As String = "English"
    Public printLang As String = "English"

    ''' <summary>
    ''' The value is in milliseconds, so 10000 is ten seconds.
    ''' </summary>
    Public TimeoutMS As Integer = 10000

    ''' <summary>
    ''' Sixteen entries: -10000 first, then ascending values from -35 to 15, in steps of five except
    ''' from 0 to 5, which go up by one.
    ''' </summary>
    Public TempK() As Double = {-10000.0, -35, -30.0, -25.0, -20.0, -15.0, -10.0, -5.0, 0.0, 1.0, 2.0, 3.0, 4.0, 5.0, 10.0, 15.0}

    Public mainForm As MainForm
    Public PREZZI___ As String = ""
End Module

''' <summary>
''' Builds the material dictionary from two sources: rows of the Materials table, keyed and printed
''' by their translated name while Material keeps the stored name, and user files in the materials
''' directory, each named after its material and holding the name then a numeric coefficient, read
''' into Dispersion. User files are added after database rows, and the first file whose first line
''' is already a key or whose second line is not a number ends the scan. AddMaterial refuses an
''' existing file, EditMaterial overwrites and deletes the old file when the name changed other than
''' in case, and RemoveMaterial deletes the file.
''' </summary>
Public Class ColdRoomMaterial

    Private _Material As String
    Private _Dispersion As Double
    Private _MaterialToPrint As String

    Public Shared Function GetAllMaterials() As Dictionary(Of String, ColdRoomMaterial)
        ' Prepara la lista dei materiali come è prevista per il modello
        Dim dict As Dictionary(Of String, ColdRoomMaterial) = GetDBMaterials()
        GetUserDefinedMaterialsWithDict(dict)
        Return dict
    End Function

    Public Shared Function GetUserDefinedMaterials() As Dictionary(Of String, ColdRoomMaterial)
        Dim dict As New Dictionary(Of String, ColdRoomMaterial)
        GetUserDefinedMaterialsWithDict(dict)
        Return dict
    End Function

    Private Shared Sub GetUserDefinedMaterialsWithDict(ByRef dict As Dictionary(Of String, ColdRoomMaterial))
        Try
            Dim materialsDirectory As String = GlobalFunctions.GetColdRoomMaterialsDirectory()
            Dim record(2) As String
            ' Legge i materiali definiti dall'utente
            For Each filePath As String In System.IO.Directory.GetFiles(materialsDirectory)
                Dim SR As New System.IO.StreamReader(filePath)
                Try
                    record(0) = SR.ReadLine()
                    ' Solo per verifica che sia un double
                    record(1) = CStr(CDbl(SR.ReadLine()))
                    Dim item As New ColdRoomMaterial(record(0), CDbl(record(1)), record(0))
                    dict.Add(record(0), item)
                Finally
                    SR.Close() : SR = Nothing
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Shared Function GetDBMaterials() As Dictionary(Of String, ColdRoomMaterial)
        Dim dict As New Dictionary(Of String, ColdRoomMaterial)
        Dim cm As New OleDb.OleDbCommand("SELECT * FROM Materials ORDER BY Material", GlobalVars.DimDBConnection)
        Dim dr As OleDb.OleDbDataReader = cm.ExecuteReader
        Try
            While dr.Read
                Dim Material As String = CommonFuntions.Translate(CStr(dr.Item("Material")), GlobalVars.countryLang)
                Dim item As New ColdRoomMaterial(CStr(dr.Item("Material")), CDbl(dr.Item("Coefficient")), Material)
                dict.Add(Material, item)
            End While
        Catch ex As Exception
        Finally
            Try
                dr.Close() : dr = Nothing
            Catch ex As Exception
            End Try
        End Try
        Return dict
    End Function

    Public Shared Function AddMaterial(ByVal Material As String, ByVal Coefficient As Double) As Boolean
        Return AuxAddEditMaterial(Material, Material, Coefficient, True)
    End Function

    Public Shared Function EditMaterial(ByVal OldMaterial As String, ByVal Material As String, ByVal Coefficient As Double) As Boolean
        Return AuxAddEditMaterial(OldMaterial, Material, Coefficient, False)
    End Function

    Private Shared Function AuxAddEditMaterial(ByVal OldMaterial As String, ByVal Material As String, ByVal Coefficient As Double, ByVal CreateNew As Boolean) As Boolean
        AuxAddEditMaterial = False
        Try
            Dim materialsDirectory As String = GlobalFunctions.GetColdRoomMaterialsDirectory()
            Try : IO.Directory.CreateDirectory(materialsDirectory) : Catch ex As Exception : End Try
            Dim filePath As String = IO.Path.Combine(materialsDirectory, Material)
            If CreateNew AndAlso IO.File.Exists(filePath) Then Exit Function
            Dim SW As New IO.StreamWriter(filePath, False)
            SW.WriteLine(Material)
            SW.WriteLine(Coefficient.ToString)
            SW.Close() : SW = Nothing
            If Not CreateNew AndAlso Material.ToLower <> OldMaterial.ToLower Then
                ' Se è stato cambiato il nome del materiale, elimina il vecchio file
                IO.File.Delete(IO.Path.Combine(materialsDirectory, OldMaterial))
            End If
            AuxAddEditMaterial = True
        Catch ex As Exception
        End Try
    End Function

    Public Shared Function RemoveMaterial(ByVal Material As String) As Boolean
        RemoveMaterial = False
        Try
            Dim materialsDirectory As String = GlobalFunctions.GetColdRoomMaterialsDirectory()
            Try : IO.Directory.CreateDirectory(materialsDirectory) : Catch ex As Exception : End Try
            Dim filePath As String = IO.Path.Combine(materialsDirectory, Material)
            System.IO.File.Delete(filePath)
            RemoveMaterial = True
        Catch ex As Exception
        End Try
    End Function

    Public Sub New(ByVal Material As String, ByVal Dispersion As Double, ByVal MaterialToPrint As String)
        Me.Material = Material
        Me.Dispersion = Dispersion
        Me.MaterialToPrint = MaterialToPrint
    End Sub

    Public Property Material() As String
        Get
            Return _Material
        End Get
        Set(ByVal value As String)
            _Material = value
        End Set
    End Property

    Public Property MaterialToPrint() As String
        Get
            Return _MaterialToPrint
        End Get
        Set(ByVal value As String)
            _MaterialToPrint = value
        End Set
    End Property

    Public Property Dispersion() As Double
        Get
            Return _Dispersion
        End Get
        Set(ByVal value As Double)
            _Dispersion = value
        End Set
    End Property

End Class

' Loads, creates, edits and deletes cold-room product definitions, each holding a freezing
' temperature, three specific heats and a respiration heat. Built-in products come from the
' ProductsParameters table through a shared OleDb connection and are keyed by their name
' translated into countryLang. User-defined products live as one six-line text file per product in
' the directory from GetColdRoomProductsDirectory, with the file named after the product.
' GetAllProducts merges both sources into one dictionary, database rows first. AddProduct,
' EditProduct and RemoveProduct change only the user files, so callers must reload to see the
' change.
Imports System
Imports System.Windows.Forms
Imports System.IO
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.Data.OleDb

Public Class ColdRoomProduct

    ''' <summary>
    ''' Database products go in first, so a user file whose name equals a translated database key
    ''' makes the merge stop at that file.
    ''' </summary>
    Public Shared Function GetAllProducts() As Dictionary(Of String, ColdRoomProduct)
        Dim ls As Dictionary(Of String, ColdRoomProduct)
        'get db products
        ls = GetDBProducts()
        ' The dictionary is filled in place; a failure partway keeps every entry added before it.
        GetUserDefinedProductsWithDict(ls)
        Return ls
    End Function

    ''' <summary>
    ''' Returns only the file-based products, keyed by the name on each file's first line; it is
    ''' empty if the directory is missing.
    ''' </summary>
    Public Shared Function GetUserDefinedProducts() As Dictionary(Of String, ColdRoomProduct)
        Dim ls As Dictionary(Of String, ColdRoomProduct)
        ls = New Dictionary(Of String, ColdRoomProduct)
        GetUserDefinedProductsWithDict(ls)
        Return ls
    End Function

    ''' <summary>
    ''' Any exception, including a missing directory, a bad number or a duplicate key, is swallowed
    ''' and ends the loop, so later files are not read.
    ''' </summary>
    Private Shared Sub GetUserDefinedProductsWithDict(ByRef dict As Dictionary(Of String, ColdRoomProduct))

        Try
            Dim directory As String = GetColdRoomProductsDirectory()
            ' temp(6) repeats the name read from the file, so user products print under that name.
            Dim temp(6) As String 'product,tfreeze,sh up, sh eq,sh down, respiration, product name to print
            Dim filename As String
            Dim sr As StreamReader
            Dim p As ColdRoomProduct
            ' GetFiles throws when the directory does not exist, which leaves the dictionary
            ' untouched.
            Dim filenames() As String = IO.Directory.GetFiles(directory)
            For Each filename In filenames
                sr = New StreamReader(filename)
                Try
                    temp(0) = sr.ReadLine
                    temp(6) = temp(0)
                    ' A file must hold the name, then TFreeze, SpecificHeatUp, SpecificHeatEqual,
                    ' SpecificHeatDown and HeatRespiration, one per line, parsed by CDbl in the
                    ' current culture, just as AuxAddEditProduct writes them.
                    temp(1) = CDbl(sr.ReadLine)
                    temp(2) = CDbl(sr.ReadLine)
                    temp(3) = CDbl(sr.ReadLine)
                    temp(4) = CDbl(sr.ReadLine)
                    temp(5) = CDbl(sr.ReadLine)
                    p = New ColdRoomProduct(temp(0), CDbl(temp(1)), CDbl(temp(2)), CDbl(temp(3)), CDbl(temp(4)), CDbl(temp(5)), temp(6))
                    ' Add throws on a key already present, so two files whose first lines share a
                    ' name stop the load at the second one.
                    dict.Add(temp(0), p)
                Finally
                    ' Runs even when parsing fails, so the file is not left open before the
                    ' exception reaches the outer Catch.
                    sr.Close()
                End Try
                sr = Nothing
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Shared Function GetDBProducts() As Dictionary(Of String, ColdRoomProduct)
        Dim ls As New Dictionary(Of String, ColdRoomProduct)
        Dim temp As ColdRoomProduct
        Dim s As String
        ' ExecuteReader needs DimDBConnection already open, and it runs outside the Try, so a
        ' query failure reaches the caller.
        Dim cmd As New OleDbCommand("SELECT * FROM ProductsParameters ORDER BY product", DimDBConnection)
        Dim rs As OleDbDataReader = cmd.ExecuteReader()
        Try

            While rs.Read
                ' The translated name becomes both the key and ProductToPrint, while Product keeps
                ' the untranslated database name.
                s = CommonFuntions.Translate(rs("Product"), countryLang)
                temp = New ColdRoomProduct(rs("Product"), CDbl(rs("TFreeze")), CDbl(rs("SpecificHeatUp")), CDbl(rs("SpecificHeatEqual")), CDbl(rs("SpecificHeatDown")), CDbl(rs("HeatRespiration")), s)
                ' Two rows that translate to the same text make Add throw; the Catch then ends
                ' reading and returns the rows gathered so far.
                ls.Add(s, temp)
            End While
        Catch ex As Exception

        Finally
            Try
                rs.Close()
                rs = Nothing
            Catch ex As Exception

            End Try
        End Try
        Return ls
    End Function

    ''' <summary>
    ''' Returns False without writing when a file with this name already exists.
    ''' </summary>
    Public Shared Function AddProduct(ByVal Product As String, ByVal TFreeze As Double, ByVal SpecificHeatUp As Double, ByVal SpecificHeatEqual As Double, ByVal SpecificHeatDown As Double, ByVal HeatRespiration As Double) As Boolean
        AddProduct = AuxAddEditProduct(Product, Product, TFreeze, SpecificHeatUp, SpecificHeatEqual, SpecificHeatDown, HeatRespiration, True)
    End Function

    ''' <summary>
    ''' Overwrites any existing file named Product; when the name changes, the file for OldProduct
    ''' is removed after the new one is written.
    ''' </summary>
    Public Shared Function EditProduct(ByVal OldProduct As String, ByVal Product As String, ByVal TFreeze As Double, ByVal SpecificHeatUp As Double, ByVal SpecificHeatEqual As Double, ByVal SpecificHeatDown As Double, ByVal HeatRespiration As Double) As Boolean
        EditProduct = AuxAddEditProduct(OldProduct, Product, TFreeze, SpecificHeatUp, SpecificHeatEqual, SpecificHeatDown, HeatRespiration, False)
    End Function

    ''' <summary>
    ''' Returns True only when the whole write, and for an edit any rename, has finished; every
    ''' failure yields False.
    ''' </summary>
    Private Shared Function AuxAddEditProduct(ByVal OldProduct As String, ByVal Product As String, ByVal TFreeze As Double, ByVal SpecificHeatUp As Double, ByVal SpecificHeatEqual As Double, ByVal SpecificHeatDown As Double, ByVal HeatRespiration As Double, ByVal CreateNew As Boolean) As Boolean
        AuxAddEditProduct = False
        Try
            Dim directory As String = GetColdRoomProductsDirectory()
            Dim filename As String
            Dim sw As StreamWriter
            Try
                ' Ensures the directory exists before writing; a failure here is ignored and shows
                ' up when the StreamWriter is opened.
                IO.Directory.CreateDirectory(directory)
            Catch ex As Exception

            End Try
            ' The product name is the file name with no extension, so it must be valid as a file
            ' name.
            filename = IO.Path.Combine(directory, Product)
            If CreateNew Then
                If IO.File.Exists(filename) Then
                    'no done.
                    Exit Function
                End If
            End If
            ' False means overwrite, so an edit replaces the whole file content.
            sw = New StreamWriter(filename, False)
            sw.WriteLine(Product)
            sw.WriteLine(TFreeze.ToString)
            sw.WriteLine(SpecificHeatUp.ToString)
            sw.WriteLine(SpecificHeatEqual.ToString)
            sw.WriteLine(SpecificHeatDown.ToString)
            sw.WriteLine(HeatRespiration.ToString)
            sw.Close()
            sw = Nothing
            If CreateNew = False Then
                ' The comparison ignores case because, on a case-insensitive file system, "Apple"
                ' and "apple" are one file, and deleting it would remove the data just written.
                ' For example, EditProduct("Apple", "Pear", ...) writes Pear, then deletes Apple.
                If Not Product.ToLower = OldProduct.ToLower Then
                    'delete old
                    System.IO.File.Delete(IO.Path.Combine(directory, OldProduct))
                End If
            End If
            AuxAddEditProduct = True
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Returns True even when no file for the product exists, because File.Delete does not throw
    ''' for a missing file.
    ''' </summary>
    Public Shared Function RemoveProduct(ByVal Product As String) As Boolean
        RemoveProduct = False
        Try
            Dim directory As String = GetColdRoomProductsDirectory()
            Dim filename As String
            Try
                IO.Directory.CreateDirectory(directory)
            Catch ex As Exception

            End Try
            filename = IO.Path.Combine(directory, Product)
            IO.File.Delete(filename)
            RemoveProduct = True
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' ProductToPrint is the display name: the translated name for database products and the file's
    ''' own name for user products.
    ''' </summary>
    Sub New(ByVal Product As String, ByVal TFreeze As Double, ByVal SpecificHeatUp As Double, ByVal SpecificHeatEqual As Double, ByVal SpecificHeatDown As Double, ByVal HeatRespiration As Double, ByVal ProductToPrint As String)
        Me.Product = Product
        Me.TFreeze = TFreeze
        Me.SpecificHeatUp = SpecificHeatUp
        Me.SpecificHeatEqual = SpecificHeatEqual
        Me.SpecificHeatDown = SpecificHeatDown
        Me.HeatRespiration = HeatRespiration
        Me.ProductToPrint = ProductToPrint
    End Sub

    ''' <summary>
    ''' The name used to build the user product file name and, for database rows, the untranslated
    ''' key passed to Translate.
    ''' </summary>
    Private _Product As String
    Public Property Product() As String
        Get
            Return _Product
        End Get
        Set(ByVal value As String)
            _Product = value
        End Set
    End Property

    Private _ProductToPrint As String
    Public Property ProductToPrint() As String
        Get
            Return _ProductToPrint
        End Get
        Set(ByVal value As String)
            _ProductToPrint = value
        End Set
    End Property


    Private _TFreeze As Double
    'celsius
    Public Property TFreeze() As Double
        Get
            Return _TFreeze
        End Get
        Set(ByVal value As Double)
            _TFreeze = value
        End Set
    End Property

    Private _SpecificHeatUp As Double
    'kcal/Kg°C
    Public Property SpecificHeatUp() As Double
        Get
            Return _SpecificHeatUp
        End Get
        Set(ByVal value As Double)
            _SpecificHeatUp = value
        End Set
    End Property

    Private _SpecificHeatEqual As Double
    'kcal/Kg°C
    Public Property SpecificHeatEqual() As Double
        Get
            Return _SpecificHeatEqual
        End Get
        Set(ByVal value As Double)
            _SpecificHeatEqual = value
        End Set
    End Property

    Private _SpecificHeatDown As Double
    'kcal/Kg°C
    Public Property SpecificHeatDown() As Double
        Get
            Return _SpecificHeatDown
        End Get
        Set(ByVal value As Double)
            _SpecificHeatDown = value
        End Set
    End Property

    Private _HeatRespiration As Double
    'W/m3
    Public Property HeatRespiration() As Double
        Get
            Return _HeatRespiration
        End Get
        Set(ByVal value As Double)
            _HeatRespiration = value
        End Set
    End Property


End Class

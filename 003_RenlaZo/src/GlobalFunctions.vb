' Helpers that append AuxDimPrint entries to a print list, and that build per-user folder paths
' for cold room products and materials under the local application data root.
Imports Microsoft.VisualBasic

Module GlobalFunctions
    ''' <summary>
    ''' Adds a SPACE entry whose header and value are both empty strings.
    ''' </summary>
    Public Sub AddSpaceToList(ByRef list As List(Of PrintFunctions.AuxDimPrint))
        Dim item As PrintFunctions.AuxDimPrint = Nothing
        item.Header = ""
        item.Value = ""
        item.Type = PrintFunctions.AuxDimPrintType.SPACE
        list.Add(item)
        item = Nothing
    End Sub

    Public Sub AddValueToList(ByRef list As List(Of PrintFunctions.AuxDimPrint), ByVal title As String, ByVal value As String, ByVal type As PrintFunctions.AuxDimPrintType)
        ' In Visual Basic a Nothing title also equals "", so a missing title adds no entry. The
        ' value is not checked and may be empty.
        If title = "" Then Return

        Dim item As PrintFunctions.AuxDimPrint = Nothing

        item.Header = title
        item.Value = value
        item.Type = type

        list.Add(item)
        item = Nothing
    End Sub

#Region "Datafiles"
    Private Function GetLocalApplicationDataDirectory() As String
        ' The data root is per user, for example LocalApplicationData\RenlaZo\Cold room\Products.
        ' Combining paths does not create the folders.
        Return System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "RenlaZo")
    End Function

    Private Function GetColdRoomDirectory() As String
        Return System.IO.Path.Combine(GetLocalApplicationDataDirectory(), "Cold room")
    End Function

    Public Function GetColdRoomProductsDirectory() As String
        Return System.IO.Path.Combine(GetColdRoomDirectory(), "Products")
    End Function

    Public Function GetColdRoomMaterialsDirectory() As String
        Return System.IO.Path.Combine(GetColdRoomDirectory(), "Materials")
    End Function
#End Region
End Module

' Stand-in for the application framework's connection manager: it keeps what the program declares.
Namespace MicroFour.StrataFrame.Data

    Public Enum DataSourceTypeOptions
        SqlClientConnection
    End Enum

    Public NotInheritable Class ConnectionManager
        Public Shared ApplicationKey As String
        Public Shared ApplicationDefaultTitle As String
        Public Shared ApplicationDefaultDescription As String
        ' Each item: key, title, type, database, description.
        Public Shared ReadOnly RequiredDataSourceItems As New List(Of Object())

        Public Shared Sub AddRequiredDataSourceItem(ByVal key As String, ByVal title As String, ByVal type As DataSourceTypeOptions, ByVal database As String, ByVal description As String)
            RequiredDataSourceItems.Add(New Object() {key, title, type, database, description})
        End Sub
    End Class

End Namespace

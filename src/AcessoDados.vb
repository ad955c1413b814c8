''' <summary>
''' Reads Clientes.xml from the application's base directory and returns the first table it loads.
''' </summary>
Public Class AcessoDados

    Public Shared Function GetDados() As DataTable
        Dim ds As New DataSet
        ds.ReadXml(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Clientes.xml"))
        Return ds.Tables(0)
    End Function

End Class

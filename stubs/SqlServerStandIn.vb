' SQL Server stand-in (no SQL Server runs here): an ADO.NET provider whose connections are SQLite
' connections (Microsoft.Data.Sqlite on the system's libsqlite3) that also know T-SQL's
' convert(varchar(n), date, 112), so the package's SQL Server queries run as written on a SQLite file.
' Register it under <system.data><DbProviderFactories> with invariant="SqlServerStandIn".
Public NotInheritable Class SqlServerStandInFactory
    Inherits DbProviderFactory

    Public Shared ReadOnly Instance As New SqlServerStandInFactory

    Public Overrides Function CreateConnection() As DbConnection
        Dim con As New SqliteConnection
        ' varchar(n) names the target type of convert; it yields its length.
        con.CreateFunction(Of Integer, Integer)("varchar", Function(n) n)
        con.CreateFunction(Of Integer, Object, Integer, String)("convert", AddressOf ConvertDate)
        Return con
    End Function

    ''' <summary>
    ''' convert(varchar(n), value, 112): the date as yyyymmdd, cut to n characters; null stays null.
    ''' </summary>
    Private Shared Function ConvertDate(ByVal length As Integer, ByVal value As Object, ByVal style As Integer) As String
        If style <> 112 Then Throw New NotSupportedException("convert style " & style)
        If value Is Nothing OrElse IsDBNull(value) Then Return Nothing
        Dim d As Date = Date.Parse(Convert.ToString(value, Globalization.CultureInfo.InvariantCulture), Globalization.CultureInfo.InvariantCulture)
        Return Left(d.ToString("yyyyMMdd"), length)
    End Function
End Class

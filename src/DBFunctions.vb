''' <summary>
''' Runs queries on the company database. dsnCompType is the ADO.NET provider's invariant name
''' (System.Data.SqlClient for SQL Server) and dsnCompStr its connection string.
''' </summary>
Public Class DBFunctions
    Public Shared dsnCompType As String = "System.Data.SqlClient"
    Public Shared dsnCompStr As String = ""

    ''' <summary>
    ''' Returns the rows of sQuery behind a leading column "rowid" numbered 1, 2, 3...
    ''' </summary>
    Public Shared Function getdataseq(ByVal sType As String, ByVal sConStr As String, ByVal sQuery As String) As DataTable
        Dim DT As New DataTable
        With DT.Columns.Add("rowid", GetType(Integer))
            .AutoIncrement = True
            .AutoIncrementSeed = 1
        End With
        Using con As DbConnection = DbProviderFactories.GetFactory(sType).CreateConnection()
            con.ConnectionString = sConStr
            con.Open()
            Using cmd As DbCommand = con.CreateCommand()
                cmd.CommandText = sQuery
                Using rdr As DbDataReader = cmd.ExecuteReader()
                    DT.Load(rdr)
                End Using
            End Using
        End Using
        Return DT
    End Function
End Class

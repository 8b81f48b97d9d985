''' <summary>
''' Joins the screen as the start does: the session values set, sStartupPath a new folder with
''' parameters\ in it, and a company database made from src/glmast2627.sql.
''' </summary>
Module Session
    Public Function NewSession() As String
        Dim bin As String = AppDomain.CurrentDomain.BaseDirectory
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(IO.Path.Combine(dir, "parameters"))
        sStartupPath = dir
        sComponentPath = bin
        sMenudesc = "Address Book" : sCompName = "Demo" : scompnameprint = "A & B" : sUserId = "u1"
        sAccess = "1111" : sBranCode = "1" : sYearTag = "2627"
        mdatefm = #12/1/2026# : mdateto = #12/15/2026#
        DBFunctions.dsnCompType = "SqlServerStandIn"
        DBFunctions.dsnCompStr = "Data Source=" & IO.Path.Combine(dir, "company.db")
        Exec(IO.File.ReadAllText(IO.Path.Combine(bin, "glmast2627.sql")))
        Return dir
    End Function

    ' The setup SQL runs through the screen's own DBFunctions, on the stand-in provider.
    Public Sub Exec(ByVal sql As String)
        DBFunctions.getdataseq(DBFunctions.dsnCompType, DBFunctions.dsnCompStr, sql)
    End Sub

    Public Function Open() As OECustCont
        Dim f As New OECustCont
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' Runs act and closes the modal window that it opens, which it returns.
    ''' </summary>
    Public Function CloseModal(ByVal act As Action) As Form
        Dim shown As Form = Nothing
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If f.Modal Then shown = f
                                   Next
                                   If shown IsNot Nothing Then t.Stop() : shown.Close()
                               End Sub
            t.Start()
            act()
        End Using
        Return shown
    End Function
End Module

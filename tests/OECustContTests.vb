<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Every test builds a new session with NewSession and opens a fresh screen. The tests share
''' ModGlobal's module-level values, which is why test parallelization is turned off above.
''' </summary>
Public Class OECustContTests
    ''' <summary>
    ''' Nine vouchers for branch 1 and the days 12/01 to 12/15 in NewSession. The tests expect only
    ''' Asha Traders, Bala &amp; Co and Chitra. Cancelled Ltd has iscancel 1, Other Branch is in
    ''' branch 2, one row has a null name, and Too Early and Too Late fall outside the days. Too
    ''' Late at 12/16 00:00 is dropped, while Bala at 12/15 14:30 is kept, so dates compare as whole
    ''' yyyyMMdd days.
    ''' </summary>
    Private Const Vouchers As String = "insert into glmast2627 (prtyname,telno,address,iscancel,brancode,vochdate) values " &
        "('Asha Traders','98450','12 MG Road',null,1,'2026-12-01 10:00:00')," &
        "('Asha Traders','98450','12 MG Road',0,1,'2026-12-03 09:00:00')," &
        "('Bala & Co','<none>','',-1,1,'2026-12-15 14:30:00')," &
        "('Chitra',null,'Main St',0,1,'2026-12-07 00:00:00')," &
        "('Cancelled Ltd','1','x',1,1,'2026-12-05 00:00:00')," &
        "('Other Branch','2','y',0,2,'2026-12-05 00:00:00')," &
        "(null,'3','z',0,1,'2026-12-05 00:00:00')," &
        "('Too Early','4','w',0,1,'2026-11-30 23:59:59')," &
        "('Too Late','5','v',0,1,'2026-12-16 00:00:00')"

    <Fact>
    Public Sub OpenShowsTitleAndSavedRange()
        Dim dir As String = NewSession()
        ' The saved parameter files are in the yyyy-MM-dd form of sDtQuery. They override the
        ' 12/01 to 12/15 range that NewSession puts in mdatefm and mdateto.
        IO.File.WriteAllText(IO.Path.Combine(dir, "parameters", "datefm.txt"), "2026-11-03")
        IO.File.WriteAllText(IO.Path.Combine(dir, "parameters", "dateto.txt"), "2026-11-20")
        Using f As OECustCont = Open()
            ' The title joins sMenudesc, sCompName and sUserId from NewSession, followed by a
            ' release number.
            Assert.Equal("Address Book @ Demo (u1) Rel. 1.0.0.0", f.Text)
            Assert.Equal("dd/MMM/yyyy", f.datefm.CustomFormat)
            Assert.Equal(#11/3/2026#, f.datefm.Value)
            Assert.Equal(#11/20/2026#, f.dateto.Value)
        End Using
    End Sub

    <Fact>
    Public Sub OpenWithoutDllOrReadableParametersKeepsStartValues()
        Dim dir As String = NewSession()
        ' The temp folder has no component file, so nothing follows "Rel." in the title.
        sComponentPath = dir
        ' There is no datefm.txt, and dateto.txt cannot be parsed. Both pickers therefore keep
        ' mdatefm and mdateto.
        IO.File.WriteAllText(IO.Path.Combine(dir, "parameters", "dateto.txt"), "not a date")
        Using f As OECustCont = Open()
            Assert.EndsWith("(u1) Rel. ", f.Text)
            Assert.Equal(#12/1/2026#, f.datefm.Value)
            Assert.Equal(#12/15/2026#, f.dateto.Value)
        End Using
    End Sub

    <Fact>
    Public Sub EnterActsAsTabOnlyInPickers()
        NewSession()
        Using f As OECustCont = Open()
            ' &H100 is the Windows WM_KEYDOWN message. PreProcessMessage returns True only when
            ' the screen consumes the key itself.
            Dim enter As Message = Message.Create(f.Handle, &H100, New IntPtr(Keys.Enter), IntPtr.Zero)
            f.ActiveControl = f.dateto
            Assert.True(f.PreProcessMessage(enter))
            f.ActiveControl = f.DataGridView1
            Assert.False(f.PreProcessMessage(enter))
        End Using
    End Sub

    <Fact>
    Public Sub EachCloseCommandClosesTheScreen()
        NewSession()
        For Each pick As Func(Of OECustCont, ToolStripItem) In New Func(Of OECustCont, ToolStripItem)() {
                Function(f) f.cmdExt, Function(f) f.ExitToolStripMenuItem2, Function(f) f.ExitToolStripMenuItem}
            ' Each close command gets a new form, because a closed form is disposed.
            Dim form As OECustCont = Open()
            pick(form).PerformClick()
            Assert.True(form.IsDisposed)
        Next
    End Sub

    <Fact>
    Public Sub ShowListsLiveCustomersOfBranchAndRangeAndSavesRange()
        Dim dir As String = NewSession()
        Exec(Vouchers)
        Using f As OECustCont = Open()
            ' Nothing means no modal window opened, so a show that finds rows raises no message
            ' box.
            Assert.Null(CloseModal(AddressOf f.cmdShowReport.PerformClick))
            Dim grid As DataGridView = f.DataGridView1
            Assert.Equal({"S.No.", "Customer Name", "Contact No.", "Address"},
                         grid.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText))
            Dim rows = CType(grid.DataSource, DataView).Cast(Of DataRowView).ToList()
            ' rowid comes from getdataseq's auto-increment column. The names are sorted before the
            ' check because the query's row order is not asserted.
            Assert.Equal({1, 2, 3}, rows.Select(Function(r) CInt(r("rowid"))))
            ' Asha's two vouchers give one row. Bala's iscancel of -1 and Chitra's null phone do
            ' not exclude them.
            Assert.Equal({"Asha Traders", "Bala & Co", "Chitra"}, rows.Select(Function(r) CStr(r("prtyname"))).OrderBy(Function(n) n))
        End Using
        Assert.Equal("2026-12-01", IO.File.ReadAllText(IO.Path.Combine(dir, "parameters", "datefm.txt")))
        Assert.Equal("2026-12-15", IO.File.ReadAllText(IO.Path.Combine(dir, "parameters", "dateto.txt")))
        ' Resetting the session dates to Today shows that the reopened form reads the saved files.
        mdatefm = Today : mdateto = Today
        Using f As OECustCont = Open()
            Assert.Equal(#12/1/2026#, f.datefm.Value)
            Assert.Equal(#12/15/2026#, f.dateto.Value)
        End Using
    End Sub

    <Fact>
    Public Sub ShowWithNoRowsSaysSoAndKeepsTheGrid()
        NewSession()
        Exec(Vouchers)
        Using f As OECustCont = Open()
            Assert.Null(CloseModal(AddressOf f.cmdShowReport.PerformClick))
            Dim shown As Object = f.DataGridView1.DataSource
            ' No voucher falls on 12/02, so Show finds no rows.
            f.datefm.Value = #12/2/2026# : f.dateto.Value = #12/2/2026#
            Dim box As Form = CloseModal(AddressOf f.cmdShowReport.PerformClick)
            ' The test finds the message text by scanning the box form's non-public instance
            ' fields.
            Assert.Contains(box.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance),
                            Function(x) Equals(x.GetValue(box), "Data not exist for selected criteria"))
            ' An empty result leaves the previous grid data bound.
            Assert.Same(shown, f.DataGridView1.DataSource)
        End Using
    End Sub

    <Fact>
    Public Sub PrintOpensViewerWithHtmlOfVisibleGrid()
        NewSession()
        Exec(Vouchers)
        Using f As OECustCont = Open()
            Assert.Null(CloseModal(AddressOf f.cmdShowReport.PerformClick))
            Assert.IsType(Of ShowHTMLRpt)(CloseModal(AddressOf f.cmdPrnt.PerformClick))
            Dim html As String = Report(f)
            ' scompnameprint "A & B" and the cell values are HTML-escaped. Header cells are
            ' centred, the numeric S.No. is right-aligned, text is left-aligned, and an empty
            ' address becomes &nbsp.
            Assert.Contains("<h1>A &amp; B</center></h1>", html)
            Assert.Contains("<h3>Address Book</center></h3>", html)
            Assert.Contains("<td align='center' valign='top' style='border: solid 1px blue;'>Contact No.</td>", html)
            Assert.Contains("<td align='right' valign='top' style='border: solid 1px blue;'>2</td>", html)
            Assert.Contains("<td align='left' valign='top' style='border: solid 1px blue;'>&lt;none&gt;</td>", html)
            Assert.Contains("Bala &amp; Co</td><td align='left' valign='top' style='border: solid 1px blue;'>&lt;none&gt;</td><td align='left' valign='top' style='border: solid 1px blue;'>&nbsp</td>", html)
            ' Hidden grid columns are left out of the report.
            f.DataGridView1.Columns("telno").Visible = False
            Assert.DoesNotContain("Contact No.", Report(f))
        End Using
    End Sub

    ' The HTML that RefrPrnt hands to the viewer (Mono's WebBrowser keeps none of it).
    Private Shared Function Report(ByVal f As OECustCont) As String
        ' ConvertToHtmlFile is non-public, so it is invoked by reflection; it returns the report's
        ' HTML string.
        Return GetType(OECustCont).GetMethod("ConvertToHtmlFile", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, Nothing)
    End Function
End Class

Public Class OECustCont
    ''' <summary>
    ''' Count of input errors for the current report run; cmdShowReport_Click resets it to zero and
    ''' leaves the handler early whenever it is above zero.
    ''' </summary>
    Dim misErrors As Integer

    ''' <summary>
    ''' SQL text that cmdShowReport_Click builds piece by piece and then passes to
    ''' DBFunctions.getdataseq.
    ''' </summary>
    Dim mQuery As String


    Dim mErrMessage As String

    ''' <summary>
    ''' Permission flags set in Load from the first four characters of sAccess, in the order add,
    ''' edit, delete, print.
    ''' </summary>
    Dim AlowAdd, AlowEdt, AlowDel, AlowPrnt As Boolean

    ''' <summary>
    ''' Turns Enter into Tab for text boxes, combo boxes and date pickers, so Enter moves focus to
    ''' the next control. Returning True marks the key as handled, so the control never receives the
    ''' Enter itself; all other keys and control types go to the base class.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' The key comes from the message's WParam rather than keyData, so modifier bits are not
        ' part of the match and Shift+Enter or Ctrl+Enter are treated like plain Enter.
        Dim keyValue As Keys = CType(msg.WParam.ToInt32, Keys)
        Select Case keyValue
            Case Keys.Enter
                ' Matches on the exact runtime type name, so a control derived from TextBox has a
                ' different name and falls through to Case Else.
                Select Case Me.ActiveControl.GetType.Name.Trim.ToUpper
                    Case "TextBox".ToUpper
                        System.Windows.Forms.SendKeys.Send("{tab}")
                        Return True
                    Case "ComboBox".ToUpper
                        System.Windows.Forms.SendKeys.Send("{tab}")
                        Return True
                    Case "DateTimePicker".ToUpper
                        System.Windows.Forms.SendKeys.Send("{tab}")
                        Return True
                    Case Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                End Select

            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
    End Function
    Private Sub OECustCont_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fv As String = ""
        Dim sAppName As String = Me.GetType().Assembly.GetName().Name
        sAppName = sAppName + ".dll"
        ' fv stays empty when the DLL is not found in sComponentPath, and the caption then ends
        ' with "Rel. ".
        If System.IO.File.Exists(sComponentPath & "\" & sAppName) = True Then
            Dim FVI = FileVersionInfo.GetVersionInfo(sComponentPath & "\" & sAppName)
            fv = FVI.FileVersion.ToString
        End If
        Me.Text = sMenudesc & " @ " & sCompName & " (" & sUserId & ") Rel. " & fv

        ' Mid is 1-based and returns "" past the end of the string. For example, "1101" allows
        ' add, edit and print but denies delete, and a two-character sAccess leaves delete and
        ' print False.
        AlowAdd = Mid(sAccess, 1, 1) = "1"
        AlowEdt = Mid(sAccess, 2, 1) = "1"
        AlowDel = Mid(sAccess, 3, 1) = "1"
        AlowPrnt = Mid(sAccess, 4, 1) = "1"
        Me.Tag = sMenudesc

        ' Restores the last-used dates from the parameters folder. Any read error is skipped, so
        ' mdatefm and mdateto keep their earlier values.
        On Error Resume Next
        If System.IO.File.Exists(sStartupPath & "\parameters\datefm.txt") = True Then mdatefm = System.IO.File.ReadAllText(sStartupPath & "\parameters\datefm.txt")
        If System.IO.File.Exists(sStartupPath & "\parameters\dateto.txt") = True Then mdateto = System.IO.File.ReadAllText(sStartupPath & "\parameters\dateto.txt")
        On Error GoTo 0
        datefm.Format = DateTimePickerFormat.Custom
        datefm.CustomFormat = sDTDefaultFMT
        ' Format returns a string here, and assigning it to Value converts it back to a Date.
        datefm.Value = Format(mdatefm, sDTDefaultFMT)
        dateto.Format = DateTimePickerFormat.Custom
        dateto.CustomFormat = sDTDefaultFMT
        dateto.Value = Format(mdateto, sDTDefaultFMT)
    End Sub

    Private Sub OECustCont_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowReport.Click
        misErrors = 0

        If misErrors > 0 Then
            Exit Sub
        End If

        mdatefm = Format(datefm.Value, sDTDefaultFMT)
        mdateto = Format(dateto.Value, sDTDefaultFMT)

        On Error Resume Next
        ' Saves the chosen range for the next Load. A write failure, such as a missing parameters
        ' folder, is ignored, so the report still runs.
        System.IO.File.WriteAllText(sStartupPath & "\parameters\datefm.txt", Format(mdatefm, sDtQuery))
        System.IO.File.WriteAllText(sStartupPath & "\parameters\dateto.txt", Format(mdateto, sDtQuery))
        On Error GoTo 0

        ' distinct removes repeated rows only when name, phone and address all match. A party with
        ' two addresses therefore appears twice.
        mQuery = "select distinct a.prtyname,a.telno,a.address "
        ' sYearTag is appended to the table name, so the query reads the glmast table for the
        ' current year tag.
        mQuery = mQuery & "from glmast" & sYearTag & " a "

        ' A row counts as active when iscancel is null, zero or negative.
        mQuery = mQuery & "where (a.iscancel is null or a.iscancel<=0) and a.brancode=" & sBranCode & " "
        ' Style 112 turns vochdate into yyyymmdd text and drops the time, so whole days at both
        ' ends are included. BETWEEN then compares strings, so both bounds must be eight-digit
        ' text in the same form for the order to hold.
        mQuery = mQuery & "and convert(varchar(8),a.vochdate,112) between '" & Format(mdatefm, sdtqueryiso) & "' and '" & Format(mdateto, sdtqueryiso) & "' "

        mQuery = mQuery & "and a.prtyname is not null "


        Dim DTa As DataTable = DBFunctions.getdataseq(DBFunctions.dsnCompType, DBFunctions.dsnCompStr, mQuery)

        ' On an empty result the grid keeps what it showed before, and only a message appears.
        If DTa.Rows.Count <= 0 Then
            Me.Cursor = Cursors.Default
            MsgBox("Data not exist for selected criteria")
            Exit Sub
        End If

        ' Binding to DefaultView lets the grid show the query columns directly. The headers and
        ' widths set below are what ConvertToHtmlFile later prints.
        DataGridView1.DataSource = DTa.DefaultView
        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect

        With DataGridView1
            .Columns("rowid").Width = 35
            .Columns("rowid").HeaderText = "S.No."
            .Columns("prtyname").Width = 300
            .Columns("prtyname").HeaderText = "Customer Name"
            .Columns("telno").Width = 150
            .Columns("telno").HeaderText = "Contact No."
            .Columns("address").Width = 300
            .Columns("address").HeaderText = "Address"
        End With
    End Sub


    Private Sub cmdPrvw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RefrPrnt(1)
    End Sub
    Private Sub cmdPrnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrnt.Click
        RefrPrnt(2)
    End Sub
    ''' <summary>
    ''' Only destout 2 produces output. The grid is rendered to HTML and shown modally in
    ''' ShowHTMLRpt, which is disposed once the dialog closes, and any other value returns without
    ''' doing anything.
    ''' </summary>
    Private Sub RefrPrnt(ByVal destout As Integer)

        If destout = 2 Then
            Me.Cursor = Cursors.Default
            Dim htmlstr As String = ConvertToHtmlFile()
            Me.Cursor = Cursors.Default
            Dim ShowHTMLReport As New ShowHTMLRpt

            With ShowHTMLReport
                .WebBrowser1.DocumentText = htmlstr
                .ShowDialog()
                .Dispose()
            End With
            Exit Sub
        End If

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExt.Click
        Me.Close()
    End Sub
    
    Private Sub ExitToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem2.Click
        Me.Close()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds the printable page from the grid's visible columns in grid order, using each column's
    ''' HeaderText as its heading. Cell values are HTML-encoded, and null or blank cells become
    ''' &amp;nbsp so the bordered cell still renders.
    ''' </summary>
    Private Function ConvertToHtmlFile() As String
        Dim builder As New System.Text.StringBuilder

        builder.Append("<html xmlns='http://www.w3.org/1999/xhtml'>")
        builder.Append("<head>")
        builder.Append("<title>")
        builder.Append("</title>")

        builder.Append("<style>")
        builder.Append("p.ex1 {")
        builder.Append("padding-bottom: 25px;")
        builder.Append("}")
        builder.Append("</style>")

        builder.Append("</head>")
        builder.Append("<body>")
        builder.Append("<br />")
        ' The company name is encoded so characters such as & or < display as text rather than
        ' markup.
        builder.Append("<center><h1>" & System.Net.WebUtility.HtmlEncode(scompnameprint) & "</center></h1>")
        builder.Append("<center><h3>Address Book</center></h3>")
        builder.Append("<br />")

        ' The test below is a substring check against this string. A column named "ROWID", "ID" or
        ' "ROW" is right-aligned, while "TELNO" is left-aligned.
        Dim rightalign As String = "ROWID"

        builder.Append("<p class='ex1'>")

        builder.Append("<table width='100%' align='center' border='1px' cellpadding='5' cellspacing='0' ")
        builder.Append("style='border: solid 1px blue; font-size: x-small;'>")
        builder.Append("<tr align='center' valign='top'>")
        For j As Integer = 0 To DataGridView1.Columns.Count - 1 Step 1
            If DataGridView1.Columns(j).Visible = True Then
                builder.Append("<td align='center' valign='top' style='border: solid 1px blue;'>")
                builder.Append(DataGridView1.Columns(j).HeaderText)
                builder.Append("</td>")
            End If
        Next
        builder.Append("</tr>")

        For i As Integer = 0 To DataGridView1.Rows.Count - 1 Step 1
            builder.Append("<tr align='left' valign='top'>")
            For j As Integer = 0 To DataGridView1.Columns.Count - 1 Step 1
                If DataGridView1.Columns(j).Visible = True Then
                    If (rightalign.Contains(DataGridView1.Columns(j).Name.ToUpper)) Then
                        builder.Append("<td align='right' valign='top' style='border: solid 1px blue;'>")
                        If IsDBNull(DataGridView1.Rows(i).Cells(j).Value) Then
                            builder.Append("&nbsp")
                        Else
                            ' Trim converts a non-string value to text first, so a cell holding
                            ' only spaces is printed as &nbsp.
                            If Len(Trim(DataGridView1.Rows(i).Cells(j).Value)) <= 0 Then
                                builder.Append("&nbsp")
                            Else
                                ' Convert.ToString uses the current culture, so numbers and dates
                                ' print as they do elsewhere in the application.
                                builder.Append(System.Net.WebUtility.HtmlEncode(Convert.ToString(DataGridView1.Rows(i).Cells(j).Value)))
                            End If
                        End If
                        builder.Append("</td>")
                    Else
                        builder.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
                        If IsDBNull(DataGridView1.Rows(i).Cells(j).Value) Then
                            builder.Append("&nbsp")
                        Else
                            If Len(Trim(DataGridView1.Rows(i).Cells(j).Value)) <= 0 Then
                                builder.Append("&nbsp")
                            Else
                                builder.Append(System.Net.WebUtility.HtmlEncode(Convert.ToString(DataGridView1.Rows(i).Cells(j).Value)))
                            End If
                        End If
                        builder.Append("</td>")
                    End If
                End If
            Next
            builder.Append("</tr>")
        Next

        builder.Append("</table>")
        builder.Append("</p>")

        builder.Append("</body>")
        builder.Append("</html>")

        '--result in html--  
        Return builder.ToString()
    End Function
End Class

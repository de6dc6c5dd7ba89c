''' <summary>
''' Lets the user browse active customers that have a member number in a grid, fifteen rows at a
''' time, search them, and pick one. A query string, a total row count and a page count are kept
''' together. Load, search and reset each rebuild the query, recount its rows, refill the grid from
''' the first row and rebuild the list of page labels bound to the navigator. The navigator buttons
''' and the page box only move intStartRec and call fillGrid with the current query. Picking a row
''' by double-click, by Enter or with the choose button copies its member number to the card form
''' and closes this form.
''' </summary>
Public Class frmMember
    ''' <summary>
    ''' intStartRec is the zero-based index of the first row shown; intTotalPage is the row count
    ''' divided by the page size, rounded up.
    ''' </summary>
    Private intStartRec, intRecPerPage, intTotalRec, intTotalPage As Integer
    ''' <summary>
    ''' Holds one string label per page, "1" up to the page count, and serves as BindingSource1's
    ''' data source so the navigator counts pages rather than rows.
    ''' </summary>
    Private page() As String

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmMember_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SQL = "SELECT member_no as 'No Member', cust_no as 'No Customer', cust_nama as 'Nama', cust_alamat as 'Alamat', cust_telprumah  as 'Telepon' FROM vu_customer WHERE member_no is NOT NULL and cust_aktif = 'Aktif' "
        intStartRec = 0
        intRecPerPage = 15

        intTotalRec = Database.getTotalRec(SQL)
        ' Division is done in floating point and then rounded up, e.g. 31 rows / 15 = 2.07 gives 3
        ' pages, and zero rows give 0 pages.
        intTotalPage = Math.Ceiling(intTotalRec / intRecPerPage)

        fillGrid(Database.SQL, intStartRec, intRecPerPage)

        ' With 0 pages the upper bound is -1, which makes an empty array, and the loop below does
        ' not run.
        ReDim page(intTotalPage - 1)
        For i As Integer = 1 To intTotalPage
            page(i - 1) = i.ToString
        Next

        BindingSource1.DataSource = page
    End Sub

    ''' <summary>
    ''' Loads only one page of the query's result into the grid; the page size comes from
    ''' intRecPerPage.
    ''' </summary>
    Public Sub fillGrid(ByVal iSQL As String, ByVal iStartRec As Integer, ByVal iMaxRec As Integer)
        ' Connect to MySQL
        Dim myAdapter As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim MyDataTable As DataTable

        Try
            ' Opens the shared connection Conn that the adapter uses; CloseDB in Finally closes it
            ' whether or not the fill succeeds.
            InitDB("")

            MyDataTable = New DataTable

            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(iSQL, Conn)

            ' Fill with a start record and a maximum count keeps only that window of rows, e.g.
            ' start 30 with 15 loads rows 31 to 45, or fewer on the last page.
            myAdapter.Fill(iStartRec, intRecPerPage, MyDataTable)

            Me.dgvMember.DataSource = MyDataTable
            Me.dgvMember.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            Me.dgvMember.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

        Catch myException As MySql.Data.MySqlClient.MySqlException
            ' Only MySQL errors are caught here, and the grid keeps whatever it showed before.
            MsgBox("There was an error reading from the database: " & myException.Message)
        Finally
            ' Close the connection
            CloseDB()
        End Try

    End Sub

    Private Sub BindingNavigatorMoveFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorMoveFirstItem.Click
        intStartRec = 0
        fillGrid(SQL, intStartRec, intRecPerPage)
    End Sub

    Private Sub BindingNavigatorMovePreviousItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorMovePreviousItem.Click
        ' Clamped at 0, so Previous on the first page reloads the first page.
        intStartRec = Math.Max(intStartRec - intRecPerPage, 0)
        fillGrid(SQL, intStartRec, intRecPerPage)
    End Sub

    Private Sub BindingNavigatorMoveNextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorMoveNextItem.Click
        intStartRec = intStartRec + intRecPerPage
        fillGrid(SQL, intStartRec, intRecPerPage)
    End Sub

    Private Sub BindingNavigatorMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorMoveLastItem.Click
        ' Integer division finds the start of the last page, e.g. 31 rows: (30 \ 15) * 15 = 30;
        ' with zero rows, (-1 \ 15) is 0, so the start stays at the first row.
        intStartRec = ((intTotalRec - 1) \ intRecPerPage) * intRecPerPage
        fillGrid(SQL, intStartRec, intRecPerPage)
    End Sub

    Private Sub BindingNavigatorPositionItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorPositionItem.Click
    End Sub

    Private Sub BindingNavigatorPositionItem_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles BindingNavigatorPositionItem.KeyPress
        ' Enter goes to the typed page; other keys fall through to the text box.
        If e.KeyChar = ControlChars.Cr Then
            ' The typed page number is one-based and the position zero-based, and Val turns
            ' non-numeric text into 0. The start row is then computed from
            ' BindingSource1.Position, e.g. page 3 gives 2 * 15 = 30.
            BindingSource1.Position = Val(BindingNavigatorPositionItem.Text) - 1
            intStartRec = BindingSource1.Position * intRecPerPage
            fillGrid(SQL, intStartRec, intRecPerPage)
        End If
    End Sub

    Private Sub txtBindingCari_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBindingCari.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            intStartRec = 0
            ' Quotes in the search text are escaped before the text is placed inside the LIKE
            ' patterns.
            Dim cari As String = MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtBindingCari.Text)
            ' Wrapping the text in % on both sides matches it anywhere inside any of the listed
            ' columns, on top of the same base conditions as the load query.
            SQL = "SELECT member_no as 'No Member', cust_no as 'No Customer', cust_nama as 'Nama', cust_alamat as 'Alamat', cust_telprumah  as 'Telepon' FROM vu_customer WHERE member_no is NOT NULL AND cust_aktif = 'Aktif' AND( cust_no LIKE '%" & cari & "%'  OR cust_no LIKE '%" & cari & "%'  OR cust_nama LIKE '%" & cari & "%'  OR cust_alamat LIKE '%" & cari & "%'  OR cust_telprumah LIKE '%" & cari & "%'  OR member_no LIKE '%" & cari & "%' )"
            intTotalRec = Database.getTotalRec(SQL)
            intTotalPage = Math.Ceiling(intTotalRec / intRecPerPage)
            fillGrid(SQL, intStartRec, intRecPerPage)

            ' The page list is rebuilt after every search because the page count changes with the
            ' filter.
            ReDim page(intTotalPage - 1)
            For i As Integer = 1 To intTotalPage
                page(i - 1) = i.ToString
            Next

            BindingSource1.DataSource = page
        End If
    End Sub

   
    Private Sub btnBindingReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBindingReset.Click
        intStartRec = 0
        ' Restores the unfiltered query, so later navigation pages through all members again.
        SQL = "SELECT member_no as 'No Member', cust_no as 'No Customer', cust_nama as 'Nama', cust_alamat as 'Alamat', cust_telprumah  as 'Telepon' FROM vu_customer WHERE member_no is NOT NULL and cust_aktif = 'Aktif' "
        intTotalRec = Database.getTotalRec(SQL)
        intTotalPage = Math.Ceiling(intTotalRec / intRecPerPage)
        fillGrid(SQL, intStartRec, intRecPerPage)

        ReDim page(intTotalPage - 1)
        For i As Integer = 1 To intTotalPage
            page(i - 1) = i.ToString
        Next

        BindingSource1.DataSource = page
        ' Clearing the box keeps it matching the unfiltered query now in use.
        txtBindingCari.Text = ""
    End Sub

    Private Sub btnBindingCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBindingCari.Click
        intStartRec = 0

        ' Does the same work as pressing Enter in the search box.
        Dim cari As String = MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtBindingCari.Text)
        SQL = "SELECT member_no as 'No Member', cust_no as 'No Customer', cust_nama as 'Nama', cust_alamat as 'Alamat', cust_telprumah  as 'Telepon' FROM vu_customer WHERE member_no is NOT NULL AND cust_aktif = 'Aktif' AND ( cust_no LIKE '%" & cari & "%'  OR cust_no LIKE '%" & cari & "%'  OR cust_nama LIKE '%" & cari & "%'  OR cust_alamat LIKE '%" & cari & "%'  OR cust_telprumah LIKE '%" & cari & "%'  OR member_no LIKE '%" & cari & "%') "
        intTotalRec = Database.getTotalRec(SQL)
        intTotalPage = Math.Ceiling(intTotalRec / intRecPerPage)
        fillGrid(SQL, intStartRec, intRecPerPage)

        ReDim page(intTotalPage - 1)
        For i As Integer = 1 To intTotalPage
            page(i - 1) = i.ToString
        Next

        BindingSource1.DataSource = page
    End Sub

    Private Sub dgvMember_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMember.CellContentDoubleClick
        edit()

    End Sub

    Private Sub edit()
        ' Nothing happens when the grid has no current row, e.g. after a search with no results.
        If dgvMember.CurrentRow Is Nothing Then Exit Sub
        ' The first column of the bound row is member_no, aliased 'No Member' in every query here;
        ' it is written into the card form's text box before this form closes.
        frmCardUtama.txtCardMember.Text = dgvMember.CurrentRow.DataBoundItem(0)

        Me.Close()
    End Sub

    Private Sub dgvMember_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMember.CellContentClick

    End Sub

    Private Sub frmMember_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' The grid grows with the form, leaving 100 pixels of height for the buttons, which sit 10
        ' pixels below it.
        dgvMember.Height = Me.Height - 100
        dgvMember.Width = Me.Width - 5
        btnClose.Top = dgvMember.Bottom + 10
        btnPilih.Top = dgvMember.Bottom + 10
    End Sub

    Private Sub btnPilih_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPilih.Click
        edit()
    End Sub

    Private Sub dgvMember_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvMember.KeyDown
        ' Enter in the grid picks the current row, the same as a double-click or the choose
        ' button.
        If e.KeyCode = Keys.Enter Then
            edit()
        End If
    End Sub
End Class

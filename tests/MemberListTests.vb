''' <summary>
''' Drives the program's default instances of frmCardUtama and frmMember against the membercard
''' database of App.config; each test writes its own customer rows.
''' </summary>
Public Class MemberListTests
    Implements IDisposable

    ''' <summary>
    ''' Default form instances of the program, so the tests and the program's own references such as
    ''' frmMember.ShowDialog() reach the same objects; once a default instance is disposed, the next
    ''' access creates a new one.
    ''' </summary>
    Private ReadOnly Forms As Global.MemberCard.My.MyProject.MyForms = Global.MemberCard.My.MyProject.Forms

    Public Sub New()
        ' xUnit builds a new instance of this class for each test, so every test starts from an
        ' empty customer table.
        Execute("DELETE FROM customer")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList copies OpenForms first because disposing a form removes it from that collection
        ' while it is being walked; disposal also makes the next test get fresh default instances.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub

    Private Sub Execute(ByVal iSQL As String, ByVal ParamArray values() As String)
        InitDB("")
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(iSQL, Conn)
        For n As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & n, values(n))
        Next
        cmd.ExecuteNonQuery()
        CloseDB()
    End Sub

    ''' <summary>Writes active members M001..Mcount with customers C001..Ccount, named "Nama n".</summary>
    Private Sub AddMembers(ByVal count As Integer)
        For n As Integer = 1 To count
            ' The three-digit format keeps the numbers in order, e.g. n = 7 gives C007, M007 and
            ' "Nama 7", so M001 is always the first row listed.
            AddCustomer("C" & n.ToString("000"), "M" & n.ToString("000"), "Nama " & n, "Aktif")
        Next
    End Sub

    Private Sub AddCustomer(ByVal custNo As String, ByVal memberNo As String, ByVal nama As String, ByVal aktif As String)
        Execute("INSERT INTO customer (cust_no, member_no, cust_nama, cust_alamat, cust_telprumah, cust_aktif) VALUES (@p0, @p1, @p2, 'Jalan', '021', @p3)", custNo, memberNo, nama, aktif)
    End Sub

    Private Function OpenList() As frmMember
        ' Show rather than ShowDialog runs the form's Load without blocking the test.
        Forms.frmMember.Show()
        Return Forms.frmMember
    End Function

    Private Shared Function FirstMember(ByVal list As frmMember) As String
        ' The first column holds the member number.
        Return list.dgvMember.Rows(0).Cells(0).Value
    End Function

    ''' <summary>Raises KeyDown then KeyPress of the Enter key, as a key press does.</summary>
    Private Shared Sub PressEnter(ByVal target As Object)
        ' OnKeyDown and OnKeyPress are protected, so they are reached through reflection.
        target.GetType().GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {New KeyEventArgs(Keys.Enter)})
        target.GetType().GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {New KeyPressEventArgs(ControlChars.Cr)})
    End Sub

    <Fact>
    Public Sub Start_OpensCardForm_WhoseButtonPicksAMember()
        AddMembers(3)
        Dim app As Object = Global.MemberCard.My.MyProject.Application
        ' OnCreateMainForm is protected; calling it sets MainForm the way starting the application
        ' would, without running a message loop.
        app.GetType().GetMethod("OnCreateMainForm", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(app, Nothing)
        Assert.Same(Forms.frmCardUtama, app.ApplicationContext.MainForm)

        Forms.frmCardUtama.Show()
        ' The click is queued so it runs inside the modal loop that the next line's ShowDialog
        ' starts; a direct call would come too late or block, and with three members it picks
        ' M001.
        Forms.frmCardUtama.BeginInvoke(New MethodInvoker(Sub() Forms.frmMember.btnPilih.PerformClick()))
        Forms.frmCardUtama.btnMember.PerformClick()
        Assert.Equal("M001", Forms.frmCardUtama.txtCardMember.Text)
    End Sub

    <Fact>
    Public Sub Load_ListsActiveMembers_FifteenAPage()
        AddMembers(20)
        ' The inactive row and the row without a member number must both stay out of the list and
        ' the count.
        AddCustomer("C090", "M090", "Pasif", "Tidak")
        AddCustomer("C091", Nothing, "Tanpa Member", "Aktif")
        Dim list As frmMember = OpenList()
        Assert.Equal(15, list.dgvMember.Rows.Count)
        Assert.Equal("1", list.BindingNavigatorPositionItem.Text)
        ' 20 listed members at 15 a page make 2 pages.
        Assert.Equal("of 2", list.BindingNavigatorCountItem.Text)
    End Sub

    <Fact>
    Public Sub NavigatorButtons_PageThroughTheMembers()
        AddMembers(20)
        Dim list As frmMember = OpenList()
        ' Page 2 starts at the 16th member and holds the remaining 5, and Next is disabled there
        ' because it is the last page.
        list.BindingNavigatorMoveNextItem.PerformClick()
        Assert.Equal("M016", FirstMember(list))
        Assert.Equal(5, list.dgvMember.Rows.Count)
        Assert.False(list.BindingNavigatorMoveNextItem.Enabled)
        list.BindingNavigatorMovePreviousItem.PerformClick()
        Assert.Equal("M001", FirstMember(list))
        list.BindingNavigatorMoveLastItem.PerformClick()
        Assert.Equal("M016", FirstMember(list))
        list.BindingNavigatorMoveFirstItem.PerformClick()
        Assert.Equal("M001", FirstMember(list))
        Assert.Equal(15, list.dgvMember.Rows.Count)

        ' A search from page 2 lists page 1; Previous there stays on page 1.
        list.BindingNavigatorMoveNextItem.PerformClick()
        ' With empty search text this lists page 1 again, so Previous has no earlier page to go
        ' to.
        list.btnBindingCari.PerformClick()
        list.BindingNavigatorMovePreviousItem.PerformClick()
        Assert.Equal("M001", FirstMember(list))
    End Sub

    <Fact>
    Public Sub PositionBox_Enter_GoesToThatPage()
        AddMembers(20)
        Dim list As frmMember = OpenList()
        list.BindingNavigatorPositionItem.Text = "2"
        PressEnter(list.BindingNavigatorPositionItem)
        Assert.Equal("M016", FirstMember(list))
        Assert.Equal(5, list.dgvMember.Rows.Count)

        ' Text that names no page goes to the nearest one.
        For Each text As String In {"0", "abc"}
            ' "0" and "abc" both name no page, and both land on page 1.
            list.BindingNavigatorPositionItem.Text = text
            PressEnter(list.BindingNavigatorPositionItem)
            Assert.Equal("M001", FirstMember(list))
        Next
    End Sub

    <Fact>
    Public Sub Search_ByEnterOrCari_FiltersAndCountsPages()
        AddMembers(20)
        AddCustomer("C090", "M090", "Nama 1 Pasif", "Tidak")
        Dim list As frmMember = OpenList()
        ' This matches Nama 1 and Nama 10 to 19, so 11 active rows on one page; the inactive "Nama
        ' 1 Pasif" row is left out.
        list.txtBindingCari.Text = "Nama 1"
        PressEnter(list.txtBindingCari)
        Assert.Equal(11, list.dgvMember.Rows.Count)
        Assert.Equal("of 1", list.BindingNavigatorCountItem.Text)

        ' Among M001 to M020, only M020 contains "M02".
        list.txtBindingCari.Text = "M02"
        list.btnBindingCari.PerformClick()
        Assert.Equal("M020", FirstMember(list))
        Assert.Equal("of 1", list.BindingNavigatorCountItem.Text)

        list.txtBindingCari.Text = ""
        list.btnBindingCari.PerformClick()
        Assert.Equal(15, list.dgvMember.Rows.Count)
        Assert.Equal("of 2", list.BindingNavigatorCountItem.Text)
    End Sub

    <Fact>
    Public Sub Reset_EmptiesSearch_AndListsByItsOwnQuery()
        ' 30 active members make 2 pages, while the "Nama 2" search alone (Nama 2 and 20 to 29)
        ' fits on 1 page.
        AddMembers(30)
        AddCustomer("C090", "M090", "Pasif", "Tidak")
        Dim list As frmMember = OpenList()
        Assert.Equal("of 2", list.BindingNavigatorCountItem.Text)
        list.txtBindingCari.Text = "Nama 2"
        list.btnBindingCari.PerformClick()
        list.btnBindingReset.PerformClick()
        Assert.Equal("", list.txtBindingCari.Text)
        Assert.Equal("of 2", list.BindingNavigatorCountItem.Text)
        ' After reset, the last page comes from the full list, so it starts at M016 and not at a
        ' search result.
        list.BindingNavigatorMoveLastItem.PerformClick()
        Assert.Equal("M016", FirstMember(list))
    End Sub

    <Fact>
    Public Sub DoubleClickOrEnter_PutsTheRowsMemberIntoTheCardForm()
        AddMembers(5)
        Dim list As frmMember = OpenList()
        list.dgvMember.CurrentCell = list.dgvMember.Rows(2).Cells(1)
        ' The handler is private, so it is invoked through reflection with column 1 and row 2, the
        ' row of M003.
        list.GetType().GetMethod("dgvMember_CellContentDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(list, {list.dgvMember, New DataGridViewCellEventArgs(1, 2)})
        Assert.Equal("M003", Forms.frmCardUtama.txtCardMember.Text)
        Assert.True(list.IsDisposed)

        ' Enter picks the row it is pressed on, the last one too.
        list = OpenList()
        ' Row 4 is the last of five rows, so no row lies below it.
        list.dgvMember.CurrentCell = list.dgvMember.Rows(4).Cells(0)
        PressEnter(list.dgvMember)
        Assert.Equal("M005", Forms.frmCardUtama.txtCardMember.Text)
        Assert.True(list.IsDisposed)

        ' A search that finds no one leaves nothing to pick.
        list = OpenList()
        ' No member matches this search, so the grid is empty and neither Pilih nor Enter closes
        ' the form or changes the card field.
        list.txtBindingCari.Text = "tidak ada"
        list.btnBindingCari.PerformClick()
        list.btnPilih.PerformClick()
        PressEnter(list.dgvMember)
        Assert.False(list.IsDisposed)
        Assert.Equal("M005", Forms.frmCardUtama.txtCardMember.Text)
    End Sub

    <Fact>
    Public Sub Close_ClosesWithoutPicking()
        AddMembers(2)
        ' The preset value shows whether closing wrote anything into the card field.
        Forms.frmCardUtama.txtCardMember.Text = "M777"
        Dim list As frmMember = OpenList()
        list.btnClose.PerformClick()
        Assert.True(list.IsDisposed)
        Assert.Equal("M777", Forms.frmCardUtama.txtCardMember.Text)
    End Sub

    <Fact>
    Public Sub Resize_GridFollowsTheDialog_ButtonsUnderIt()
        Dim list As frmMember = OpenList()
        ' At 900 by 500 the grid is expected to be 400 high and 895 wide, with both buttons 10
        ' pixels below it.
        list.Size = New Drawing.Size(900, 500)
        Assert.Equal(400, list.dgvMember.Height)
        Assert.Equal(895, list.dgvMember.Width)
        Assert.Equal(list.dgvMember.Bottom + 10, list.btnPilih.Top)
        Assert.Equal(list.dgvMember.Bottom + 10, list.btnClose.Top)
    End Sub
End Class

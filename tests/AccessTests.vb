''' <summary>Login, user handling, data backup and opening balances.</summary>
Public Class AccessTests
    Inherits FormTest

    ''' <summary>
    ''' Shows a login form, fills the id and password boxes and clicks OK, then returns the form so
    ''' a caller can check whether it is still visible or retry.
    ''' </summary>
    Private Function LogIn(id As String, password As String) As login
        Dim f As New login
        f.Show()
        f.uid.Text = id
        f.pwd.Text = password
        Click(f.ok)
        Return f
    End Function

    <Fact>
    Public Sub LoginSetsTheUserAndRefusesAWrongPassword()
        ' Clears the current user first, so the null check after the failed login cannot pass on a
        ' value left by an earlier test.
        Module1.uuid = Nothing
        Dim f = LogIn("admin", "wrong")
        Assert.Equal("Wrong User Id or Password.", Messages.Single)
        Assert.True(f.Visible)
        Assert.Null(Module1.uuid)
        ' Retrying on the same form with the right password must set the user id and display name
        ' and hide the form.
        f.pwd.Text = "admin"
        Click(f.ok)
        Assert.Equal("admin", Module1.uuid)
        Assert.Equal("Administrator", Module1.uuname)
        Assert.False(f.Visible)
    End Sub

    <Fact>
    Public Sub UserHandleAddsAUserWhoCanLogInAndDeletesOne()
        Dim u As New userHandle
        u.Show()
        u.uid.Text = "ravi"
        u.uname.Text = "Ravi"
        u.pwd.Text = "secret"
        Click(u.addUser)
        ' The grid is expected to hold two rows: the existing admin account and the one just
        ' added.
        Assert.Equal(2, u.dg1.RowCount)
        LogIn("ravi", "secret")
        Assert.Equal("Ravi", Module1.uuname)
        ' The fields still hold the same id, so a second add must be refused as a duplicate.
        Click(u.addUser)
        Assert.Contains("Duplicate User Id.", Messages)
        Click(u.deleUser)
        Assert.Equal(1, u.dg1.RowCount)
        Messages.Clear()
        ' After the delete, the same credentials must produce exactly one refusal, because the
        ' earlier messages were cleared.
        LogIn("ravi", "secret").pwd.Text = "admin"
        Assert.Equal({"Wrong User Id or Password."}, Messages)
        LogIn("admin", "admin")
    End Sub

    <Fact>
    Public Sub BackupWritesACopyThatOpensWithTheSameRows()
        Exec("insert into Ledger values(7,'Cash')")
        Dim b As New backup
        b.Show()
        b.fnam.Text = Path.Combine(Folder, "copy.mdb")
        Click(b.bkup)
        Assert.Equal({"Backup Done."}, Messages)
        ' Pointing the shared connection at the copy shows that the ledger row inserted before the
        ' backup was carried into it.
        Module1.cn = NewConnection(b.fnam.Text)
        Assert.Equal("Cash", Query("select Lname from Ledger where LedgerId=7").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub OpeningBalancesSaveItemsThatTheTransferFormAccepts()
        Dim s As New SetOpening
        s.Show()
        For Each pair In {({"Store A", "Cement"}), ({"Store A", "Steel"}), ({"Site B", "Cement"}), ({"Site B", "Steel"})}
            s.loc.Text = pair(0)
            s.comm.Text = pair(1)
            s.uni.Text = "Bag"
            s.rat.Text = "350"
            s.CGSTrat.Text = "9"
            Click(s.saveItem)
        Next
        ' The fields still hold the last pair, so saving with rate 400 must update that row rather
        ' than add a fifth; columns 4 to 6 hold unit, rate and CGST rate.
        s.rat.Text = "400"
        Click(s.saveItem)
        Dim rows = Query("select * from CommoLocation where Commodity='Steel' and Location='Site B'")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("Bag", rows.Rows(0)(4))
        Assert.Equal(400.0, rows.Rows(0)(5))
        Assert.Equal(9.0, rows.Rows(0)(6))
        Assert.Equal(4, s.dg1.RowCount)

        Dim t As New SiteToSiteTransfer
        t.Show()
        Messages.Clear()
        ' A location with no opening items must be refused with a pointer to the opening balance
        ' form, while Store A must be accepted.
        t.loc1.Text = "Nowhere"
        Click(t.save1)
        Assert.Contains("Create Item in 'Set Opening Balance'", Messages.Single)
        Messages.Clear()
        t.loc1.Text = "Store A"
        Click(t.save1)
        Assert.Contains(" Successfully Saved.", Messages)
    End Sub
End Class

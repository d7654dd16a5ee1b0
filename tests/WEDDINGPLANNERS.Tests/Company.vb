Imports WEDDINGPLANNERS

''' <summary>
''' Opens the company menu's screens as a user does: from the start, signed in, Company Database
''' on the client list, then the screen's entry on the company menu. What the databases should hold
''' first is added by the given action before the screen opens.
''' </summary>
Public Module Company

    ''' <summary>The screen the entry opens, the program's default instance of it.</summary>
    Public Function Open(Of T As Form)(entry As Func(Of frmMainMenu, Label), Optional prepare As Action = Nothing) As T
        Dim menu = Session.OpenCompany()
        If prepare IsNot Nothing Then prepare()
        Session.Click(entry(menu))
        Ui.Messages.Clear()
        Return CType(ToDo.Screen(GetType(T).Name), T)
    End Function

    ''' <summary>Pick an entry of a combo box's list by its text, as a user does.</summary>
    Public Sub Choose(c As ComboBox, text As String)
        c.SelectedIndex = c.FindStringExact(text)
        Assert.Equal(text, c.Text)
    End Sub

    ''' <summary>A supplier of the directory, as its Add stores one; gives its SupID.</summary>
    Public Function AddSupplier(name As String, catID As Integer, Optional postcode As String = "", Optional mail As String = "", Optional web As String = "") As Integer
        TestDb.Execute(gsCtrlDBFile, "INSERT INTO Suppliers (SupNam, SupAdd, SupPcd, SupTel, SupFax, SupMail, SupWeb, SupCon, SupAddCon, CatID, SupAvgCos, SupRat) " &
                       "VALUES (?, '1 High St, Leeds', ?, '0113 496 0000', '', ?, ?, 'Jo', '', ?, 250, 'Good')", name, postcode, mail, web, catID)
        Return CInt(TestDb.Query(gsCtrlDBFile, "SELECT SupID FROM Suppliers ORDER BY SupID DESC").Rows(0)(0))
    End Function

End Module

''' <summary>
''' The company screens' test classes: after each test the windows it left open (the screen, the
''' menu, report previews) are closed, as the next test of another area expects none.
''' </summary>
Public MustInherit Class CompanyScreenTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Session.CloseAll()
    End Sub

End Class

''' <summary>
''' Tests of the sign-in window. Each test first writes an accounts file to the path StartFresh
''' returns, then opens frm_Login on it. The tests then act either through the form's public
''' controls or through Raise, which is given the name of a protected On... method and its event
''' args. Afterwards they check the list, the saved file, the status bar or the open windows, using
''' WaitFor when the result comes later. Sign-ins go to ServerUrl, where user demo with password
''' demo is let in and any other password is refused.
''' </summary>
Public Class LoginTests
    ''' <summary>
    ''' Builds an entry in the shape the accounts file holds. The user is always demo, so only the
    ''' password decides whether a sign-in is accepted (demo) or refused (anything else).
    ''' </summary>
    Private Shared Function Account(name As String, password As String) As JObject
        Return New JObject From {{"name", name}, {"url", ServerUrl}, {"username", "demo"}, {"password", password}}
    End Function

    Private Shared Function OpenWith(ParamArray accounts As JObject()) As frm_Login
        ' The file is written before the form is created, so the form loads exactly these
        ' accounts. Called with no accounts, it writes an empty array.
        IO.File.WriteAllText(StartFresh(), New JArray(accounts).ToString())
        Dim form As New frm_Login()
        form.Show()
        Return form
    End Function

    Private Shared Function SavedNames() As String()
        Return JArray.Parse(IO.File.ReadAllText(SystemHelpers.AccountsFile)).Select(Function(a) CStr(a("name"))).ToArray()
    End Function

    Private Shared Sub PressFirstAccount(form As frm_Login)
        ' The tests start a sign-in with the first saved account this way: select item 0, then
        ' raise a left mouse-down at (5,5) on the list.
        form.ItemListView.Items(0).Selected = True
        Raise(form.ItemListView, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
    End Sub

    <Fact>
    Public Sub SavedAccountsAppearOnLoad()
        Using form As frm_Login = OpenWith(Account("First", "demo"), Account("Second", "demo"))
            Assert.Equal({"First", "Second"}, form.ItemListView.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
        End Using
    End Sub

    <Fact>
    Public Sub NewAccountIsListedAndSaved()
        Using form As frm_Login = OpenWith()
            form.AccountNameTextBox.Text = "Home"
            form.ServerTextBox.Text = "http://example.invalid/"
            form.UsernameTextBox.Text = "me"
            form.PasswordTextBox.Text = "secret"
            form.LoginButton.PerformClick()
            Assert.Equal("Home", form.ItemListView.Items(0).Text)
            Dim saved As JToken = JArray.Parse(IO.File.ReadAllText(SystemHelpers.AccountsFile))(0)
            Assert.Equal({"Home", "http://example.invalid/", "me", "secret"}, {saved("name"), saved("url"), saved("username"), saved("password")}.Select(Function(v) CStr(v)))
        End Using
    End Sub

    <Fact>
    Public Sub DraggedAccountOrderIsSaved()
        Using form As frm_Login = OpenWith(Account("A", "demo"), Account("B", "demo"), Account("C", "demo"))
            Dim list As ListView = form.ItemListView
            ' The drop point sits 2 pixels inside the first item's top-left corner and is given in
            ' screen coordinates. Dropping item C (index 2) there puts it first, so the file then
            ' holds C, A, B.
            Dim target As Drawing.Point = list.PointToScreen(list.Items(0).Bounds.Location + New Drawing.Size(2, 2))
            Raise(list, "OnDragDrop", New DragEventArgs(New DataObject(list.Items(2)), 0, target.X, target.Y, DragDropEffects.Move, DragDropEffects.Move))
            Assert.Equal({"C", "A", "B"}, SavedNames())
        End Using
    End Sub

    <Fact>
    Public Sub WrongPasswordIsReported()
        Using form As frm_Login = OpenWith(Account("Bad", "wrong"))
            PressFirstAccount(form)
            ' The refusal is matched by the raw JSON text "auth":0, which the server sends back
            ' for a bad password.
            WaitFor(Function() form.StatusLabel.Text.Contains("""auth"":0"), "the refusal in the status bar")
        End Using
    End Sub

    <Fact>
    Public Sub GoodAccountOpensTheMainWindow()
        Using form As frm_Login = OpenWith(Account("Good", "demo"))
            ' A second press while the first sign-in runs starts no second one.
            PressFirstAccount(form)
            PressFirstAccount(form)
            WaitFor(Function() Application.OpenForms.OfType(Of frm_Main)().Any(), "the main window")
            ' The sign-in window stays hidden while the main window is open. It shows again only
            ' after that window closes, which is why the test waits for it.
            Assert.False(form.Visible)
            Application.OpenForms.OfType(Of frm_Main)().Single().Close()
            WaitFor(Function() form.Visible, "the sign-in window back")
        End Using
    End Sub

    <Fact>
    Public Sub CloseSymbolEmptiesTheBoxes()
        Using form As frm_Login = OpenWith()
            For Each box As TextBox In {form.AccountNameTextBox, form.ServerTextBox, form.UsernameTextBox, form.PasswordTextBox}
                box.Text = "x"
            Next
            ' Clicking ConnectSymbol clears all four boxes at once.
            Raise(form.ConnectSymbol, "OnClick", EventArgs.Empty)
            Assert.Equal({"", "", "", ""}, {form.AccountNameTextBox.Text, form.ServerTextBox.Text, form.UsernameTextBox.Text, form.PasswordTextBox.Text})
        End Using
    End Sub
End Class

' Keeps a list of saved server accounts and signs in with the one picked from it. Accounts live as
' a JSON array in SystemHelpers.AccountsFile: they are read into the list view on load, and the
' whole list is written back after every add or reorder. A mouse press or a set key on the list
' starts LoginWorker. It reads the selected item's account on the UI thread, queries the server in
' the background, and hands the parsed answer to the completion handler. That handler either swaps
' this form for the main window or shows the reason on the status bar.
Imports Singletons

Partial Class frm_Login
    Inherits System.Windows.Forms.Form

    Friend WithEvents StatusBar As DevComponents.DotNetBar.Metro.MetroStatusBar
    Friend WithEvents StatusLabel As DevComponents.DotNetBar.LabelItem
    Friend WithEvents SmallImageList As System.Windows.Forms.ImageList
    Friend WithEvents ContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LargeImageList As System.Windows.Forms.ImageList
    ''' <summary>
    ''' Runs the HTTP sign-in off the UI thread. Its DoWork and RunWorkerCompleted handlers are
    ''' below, and any exception thrown in DoWork comes back as e.Error instead of crashing the
    ''' form.
    ''' </summary>
    Friend WithEvents LoginWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents LoginProgress As DevComponents.DotNetBar.ProgressBarItem
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents MainPanel As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LogoBox As System.Windows.Forms.PictureBox
    Friend WithEvents ItemListView As ComponentOwl.BetterListView.BetterListView
    Friend WithEvents FormPanel As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ConnectSymbol As DevComponents.DotNetBar.Controls.SymbolBox
    Friend WithEvents MessageLabel As DevComponents.DotNetBar.LabelX
    Friend WithEvents AccountNameTextBox As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ServerTextBox As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents UsernameTextBox As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents PasswordTextBox As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents UsernameSymbol As DevComponents.DotNetBar.Controls.SymbolBox
    Friend WithEvents PasswordSymbol As DevComponents.DotNetBar.Controls.SymbolBox
    Friend WithEvents ServerSymbol As DevComponents.DotNetBar.Controls.SymbolBox
    Friend WithEvents PortSymbol As DevComponents.DotNetBar.Controls.SymbolBox
    Friend WithEvents FirstSeparator As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents SecondSeparator As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents ThirdSeparator As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents FourthSeparator As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents ToggleSymbol As DevComponents.DotNetBar.Controls.SymbolBox
    Friend WithEvents LoginButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ConnectButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents HelpMenuItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents AboutMenuItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonPanel As DevComponents.DotNetBar.PanelEx
    Friend WithEvents StatusSymbol As DevComponents.DotNetBar.Controls.SymbolBox

    ''' <summary>
    ''' The two SystemHelpers setup calls run in this order, and both finish before the saved
    ''' accounts are read.
    ''' </summary>
    Private Sub HandleLoad(sender As Object, e As EventArgs) Handles Me.Load
        SystemHelpers.Initialize()
        SystemHelpers.Prepare()
        LoadAccounts()
    End Sub

    Private Sub CreateAccount(sender As Object, e As EventArgs) Handles LoginButton.Click
        ' Fields go through as typed: empty boxes pass empty strings.
        AddAccount(AccountNameTextBox.Text, ServerTextBox.Text, UsernameTextBox.Text, PasswordTextBox.Text, Nothing)
    End Sub

    ''' <summary>
    ''' Puts a translated prefix before the message on the status label. The Boolean comes from
    ''' ResourceReader, and every caller here ignores it.
    ''' </summary>
    Private Function ReportStatus(message As String) As Boolean
        StatusLabel.Refresh()
        StatusLabel.Text = SystemHelpers.Translate(EmbeddedStringReader.ReadString(19349)) & message
        Return ResourceReader.ReadInt32(5812) <> 0
    End Function

    Private Sub OnItemListMouseDown(sender As Object, e As MouseEventArgs) Handles ItemListView.MouseDown
        ReportStatus(SystemHelpers.Translate(EmbeddedStringReader.ReadString(18278)))
        ' A press while an earlier sign-in is still running starts no second one.
        If Not LoginWorker.IsBusy Then LoginWorker.RunWorkerAsync()
    End Sub

    Private Sub OnKeyDownSubmit(sender As Object, e As KeyEventArgs) Handles ItemListView.KeyDown
        ' The key is matched against a number from ResourceReader rather than a Keys constant, so
        ' only that one key code starts a sign-in.
        If CInt(e.KeyCode) = ResourceReader.ReadInt32(5816) Then
            ReportStatus(SystemHelpers.Translate(EmbeddedStringReader.ReadString(18278)))
            ' Same rule as the mouse-down path: no second sign-in while one is running.
            If Not LoginWorker.IsBusy Then LoginWorker.RunWorkerAsync()
        End If
    End Sub

    Private Sub OnItemReordered(sender As Object, e As ComponentOwl.BetterListView.BetterListViewItemReorderEventArgs) Handles ItemListView.ItemReorder
        ' Rewrites the file after a drag so the saved order matches the order shown.
        SaveAccountOrder()
    End Sub

    ''' <summary>
    ''' Blanks all four input boxes for the next entry. The message colour and text, the button and
    ''' symbol visibility, and _loginInProgress all take their values from ResourceReader.
    ''' </summary>
    Private Sub ResetLoginForm(sender As Object, e As EventArgs) Handles ConnectSymbol.Click
        AccountNameTextBox.Text = Nothing
        ServerTextBox.Text = Nothing
        UsernameTextBox.Text = Nothing
        PasswordTextBox.Text = Nothing
        MessageLabel.ForeColor = Color.FromArgb(ResourceReader.ReadInt32(5944))
        MessageLabel.Text = SystemHelpers.Translate(EmbeddedStringReader.ReadString(18226))
        ConnectButton.Visible = ResourceReader.ReadInt32(5948) <> 0
        _loginInProgress = ResourceReader.ReadInt32(5952) <> 0
        ConnectSymbol.Visible = ResourceReader.ReadInt32(5956) <> 0
    End Sub

    ''' <summary>
    ''' The saved accounts, in their saved order: the account name as the item's text, the account
    ''' itself (name, url, username, password) kept in the item's Tag.
    ''' </summary>
    Private Sub LoadAccounts()
        ' With no file yet the list stays empty, and the first save creates the file.
        If Not IO.File.Exists(SystemHelpers.AccountsFile) Then Return
        ' The file must hold one JSON array whose elements are all objects; any other element
        ' fails the JObject cast and stops the load.
        For Each account As JObject In JArray.Parse(IO.File.ReadAllText(SystemHelpers.AccountsFile))
            ' The Tag holds the same JObject that SaveAccountOrder later writes back, so fields
            ' survive a load-save round trip unchanged.
            ItemListView.Items.Add(New ListViewItem(CStr(account("name"))) With {.Tag = account})
        Next
    End Sub

    ''' <summary>
    ''' Adds the new account to the list (in item, or a new item when item is Nothing) and saves.
    ''' </summary>
    Private Function AddAccount(accountName As String, serverUrl As String, userName As String, password As String, item As ListViewItem) As ListViewItem
        ' A passed-in item is reused and only its Tag is replaced. CreateAccount always passes
        ' Nothing, so it always gets a new item titled with the account name.
        item = If(item, New ListViewItem(accountName))
        item.Tag = New JObject From {{"name", accountName}, {"url", serverUrl}, {"username", userName}, {"password", password}}
        ItemListView.Items.Add(item)
        SaveAccountOrder()
        Return item
    End Function

    Private Sub SaveAccountOrder()
        ' Takes each item's Tag in display order, so the file order always follows the list order.
        Dim accounts As New JArray(ItemListView.Items.Cast(Of ListViewItem)().Select(Function(item) item.Tag))
        IO.File.WriteAllText(SystemHelpers.AccountsFile, accounts.ToString())
    End Sub

    Private Sub OnLoginWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles LoginWorker.DoWork
        ' Controls may only be touched on the UI thread, so the selected item's account is fetched
        ' through Invoke. With nothing selected, the index access throws and the error reaches
        ' OnLoginCompleted.
        Dim account As JObject = CType(Invoke(New Func(Of Object)(Function() ItemListView.SelectedItems(0).Tag)), JObject)
        ' Trailing slashes are trimmed so the path joins with exactly one slash. Username and
        ' password are escaped, so "a b&c" is sent as "a%20b%26c" and cannot split the query
        ' string.
        Dim address As String = CStr(account("url")).TrimEnd("/"c) & "/player_api.php?username=" & Uri.EscapeDataString(CStr(account("username"))) & "&password=" & Uri.EscapeDataString(CStr(account("password")))
        Using client As New Net.WebClient()
            ' A failed request, or a reply that is not a JSON object, throws here. It then reaches
            ' the completion handler as e.Error.
            e.Result = JObject.Parse(client.DownloadString(address))
        End Using
    End Sub

    ''' <summary>
    ''' A log-in answer with auth 1 opens the main window, this one hidden until it closes; a
    ''' refusal or an error goes to the status bar.
    ''' </summary>
    Private Sub OnLoginCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles LoginWorker.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            ' The exception message goes to the status bar, and no window is opened.
            ReportStatus(e.Error.Message)
            Return
        End If
        Dim answer As JObject = CType(e.Result, JObject)
        If CInt(answer("user_info")("auth")) = 1 Then
            Dim main As New frm_Main(answer)
            ' Closing the main window brings this form back, ready for another sign-in.
            AddHandler main.FormClosed, Sub() Show()
            Hide()
            main.Show()
        Else
            ' Shows the whole user_info object on one line as the reason for the refusal.
            ReportStatus(answer("user_info").ToString(Newtonsoft.Json.Formatting.None))
        End If
    End Sub
End Class

'Shows the real Form1 and clicks its buttons, reaching the controls by their designer names.
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly form As New Form1()
    Private ReadOnly messages As New List(Of String)
    ''' <summary>
    ''' A message box shown by a click runs its own modal loop, and that loop still raises this
    ''' timer's Tick every 100 ms, so CloseMessages can record and close the box and PerformClick
    ''' can return.
    ''' </summary>
    Private ReadOnly closer As New Timer With {.Interval = 100}

    Public Sub New()
        AddHandler closer.Tick, AddressOf CloseMessages
        closer.Start()
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        closer.Dispose()
        form.Dispose()
    End Sub

    'Keeps the text of each message box that a click shows, and closes it. Under Mono a message box is
    'a form of its own, and its internal UIAMessage holds the text.
    Private Sub CloseMessages(sender As Object, e As EventArgs)
        ' ToList copies the forms first, because closing a box removes it from OpenForms during
        ' the loop; every open form that is not a Form1 is taken for a message box.
        For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(open) TypeOf open IsNot Form1).ToList()
            messages.Add(CStr(box.GetType().GetProperty("UIAMessage", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
            box.Close()
        Next
    End Sub

    Private Function Find(Of T As Control)(name As String) As T
        Return DirectCast(form.Controls(name), T)
    End Function

    Private Function List() As String()
        Return Find(Of ListBox)("lstColors").Items.Cast(Of String)().ToArray()
    End Function

    Private Sub Add(ParamArray names As String())
        For Each name As String In names
            Find(Of TextBox)("txtAdd").Text = name
            Find(Of Button)("btnAdd").PerformClick()
        Next
    End Sub

    Private Sub Search(term As String)
        Find(Of TextBox)("txtSearch").Text = term
        Find(Of Button)("btnSearch").PerformClick()
    End Sub

    'Raises the box's KeyDown as a press of Enter in it does.
    Private Sub PressEnter(box As String)
        ' OnKeyDown is Protected, so it is reached through reflection; it is Overridable, so the
        ' TextBox's own override runs and its KeyDown handlers see Enter.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Find(Of TextBox)(box), {New KeyEventArgs(Keys.Enter)})
    End Sub

    <Fact>
    Public Sub StartOpensForm1AndKeepsRunning()
        Dim started As Form = Nothing
        Dim timer As New Timer With {.Interval = 500}
        AddHandler timer.Tick, Sub()
                                   timer.Stop()
                                   ' The closer timer skips every Form1, so this tick is what
                                   ' closes the Form1 that the entry point opens.
                                   started = Application.OpenForms.Cast(Of Form)().First(Function(open) open IsNot form AndAlso open.Visible)
                                   started.Close()
                               End Sub
        timer.Start()
        GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
        Assert.IsType(Of Form1)(started)
    End Sub

    <Fact>
    Public Sub AddPutsANewNameAtTheEndAndRefusesADuplicate()
        Add("Red", "Blue")
        Assert.Equal("", Find(Of TextBox)("txtAdd").Text)
        Add("")
        Assert.Equal({"Red", "Blue"}, List())
        ' No box was shown for the names added so far, nor for the empty one.
        Assert.Empty(messages)
        Add("Red")
        ' Adding "Red" again shows exactly one box with this text and leaves the list unchanged.
        Assert.Equal({"The list already has ""Red"" as an entry."}, messages)
        Assert.Equal({"Red", "Blue"}, List())
    End Sub

    <Fact>
    Public Sub EnterPressesTheButtonOfItsBox()
        Find(Of TextBox)("txtAdd").Text = "Red"
        PressEnter("txtAdd")
        Assert.Equal({"Red"}, List())
        Find(Of TextBox)("txtSearch").Text = "Red"
        PressEnter("txtSearch")
        ' Enter in the search box selects the match at index 0, as the Search button would.
        Assert.Equal(0, Find(Of ListBox)("lstColors").SelectedIndex)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedNameOnly()
        Add("Red", "Blue")
        Find(Of Button)("btnDelete").PerformClick()
        Assert.Equal({"Red", "Blue"}, List())
        Find(Of ListBox)("lstColors").SelectedIndex = 1
        Find(Of Button)("btnDelete").PerformClick()
        Assert.Equal({"Red"}, List())
    End Sub

    <Fact>
    Public Sub SearchSelectsTheMatchOrSaysItIsNotFound()
        Add("Red", "Blue")
        Search("Blue")
        Assert.Equal(1, Find(Of ListBox)("lstColors").SelectedIndex)
        Assert.Empty(messages)
        ' A term with no match shows one box that quotes the term.
        Search("Green")
        Assert.Equal({"The search term ""Green"" was not found."}, messages)
    End Sub

    <Fact>
    Public Sub SearchTakesTheTermWithoutItsSurroundingSpaces()
        Add("Teal", " Blue")
        ' "Teal " is trimmed to "Teal", which matches the item at index 0.
        Search("Teal ")
        Assert.Equal(0, Find(Of ListBox)("lstColors").SelectedIndex)
        Search(" Blue")
        ' " Blue" is trimmed to "Blue", which does not match the entry added as " Blue", so the
        ' box quotes the trimmed term.
        Assert.Equal({"The search term ""Blue"" was not found."}, messages)
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        Find(Of Button)("btnExit").PerformClick()
        ' Calling Close on a form shown with Show also disposes it.
        Assert.True(form.IsDisposed)
    End Sub

End Class

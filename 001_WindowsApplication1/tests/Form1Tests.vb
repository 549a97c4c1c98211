'Shows the real Form1 and clicks its buttons, reaching the controls by their designer names.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so every test starts from its own
    ''' empty Form1, which Dispose then disposes.
    ''' </summary>
    Private ReadOnly form As New Form1()

    Public Sub New()
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    Private Function Find(Of T As Control)(name As String) As T
        ' The lookup covers only the form's direct child controls; a missing name gives Nothing,
        ' and a control of another type makes DirectCast throw.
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

    <Fact>
    Public Sub StartOpensForm1AndKeepsRunning()
        Dim started As Form = Nothing
        Dim timer As New Timer With {.Interval = 500}
        AddHandler timer.Tick, Sub()
                                   timer.Stop()
                                   started = Application.OpenForms.Cast(Of Form)().First(Function(open) open IsNot form AndAlso open.Visible)
                                   started.Close()
                               End Sub
        timer.Start()
        ' Running the entry point starts a second Form1 and blocks in its message loop; that loop
        ' raises the timer's Tick after 500 ms, which closes the visible form that is not this
        ' test's own and so lets Invoke return.
        GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
        Assert.IsType(Of Form1)(started)
    End Sub

    <Fact>
    Public Sub AddPutsTheNameAtTheEndAndClearsTheBox()
        Add("Red", "Blue")
        Assert.Equal("", Find(Of TextBox)("txtAdd").Text)
        ' An empty box adds nothing, so the list still holds the two names.
        Add("")
        Assert.Equal({"Red", "Blue"}, List())
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedNameOnly()
        Add("Red", "Blue")
        ' With no item selected, Delete leaves the list as it was.
        Find(Of Button)("btnDelete").PerformClick()
        Assert.Equal({"Red", "Blue"}, List())
        Find(Of ListBox)("lstColors").SelectedIndex = 1
        Find(Of Button)("btnDelete").PerformClick()
        Assert.Equal({"Red"}, List())
    End Sub

    <Fact>
    Public Sub SearchSelectsTheFirstMatchAndKeepsTheSelectionOtherwise()
        Add("Red", "Blue", "Red")
        Find(Of TextBox)("txtSearch").Text = "Red"
        Find(Of Button)("btnSearch").PerformClick()
        Assert.Equal(0, Find(Of ListBox)("lstColors").SelectedIndex)
        Find(Of TextBox)("txtSearch").Text = "red"
        ' After the lowercase term, index 0 is still the selected item.
        Find(Of Button)("btnSearch").PerformClick()
        Assert.Equal(0, Find(Of ListBox)("lstColors").SelectedIndex)
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        Find(Of Button)("btnExit").PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

End Class

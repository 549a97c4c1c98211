''' <summary>
''' Keeps a list box of colour entries: adding rejects blank or already-listed text, deleting
''' removes the selected entry, and searching selects the first entry equal to the trimmed search
''' text. Pressing Enter in either text box clicks the matching button, so typing and clicking share
''' one path.
''' </summary>
Public Class Form1

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim arrItems As New ArrayList
        For i As Integer = 0 To lstColors.Items.Count - 1
            arrItems.Add(lstColors.Items.Item(i))
        Next
        ' VB treats an empty string as equal to Nothing, so an empty box adds nothing. The
        ' duplicate check is exact and case-sensitive, so "Red" and "red" can both be stored.
        If txtAdd.Text = Nothing Then

        ElseIf arrItems.Contains(txtAdd.Text) Then
            MessageBox.Show("The list already has " + ControlChars.Quote + txtAdd.Text + ControlChars.Quote + " as an entry.")
        Else
            lstColors.Items.Add(txtAdd.Text)
        End If
        txtAdd.Clear()
        txtAdd.Focus()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' SelectedIndex is -1 when nothing is selected, and this guard keeps RemoveAt from being
        ' called with it.
        If lstColors.SelectedIndex >= 0 Then
            lstColors.Items.RemoveAt(lstColors.SelectedIndex)
        End If
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim arrItems As New ArrayList
        For i As Integer = 0 To lstColors.Items.Count - 1
            arrItems.Add(lstColors.Items.Item(i))
        Next

        If arrItems.Contains(Trim(txtSearch.Text)) Then
            lstColors.SetSelected(arrItems.IndexOf(Trim(txtSearch.Text)), True)
        Else
            MessageBox.Show("The search term " + ControlChars.Quote + Trim(txtSearch.Text) + ControlChars.Quote + " was not found.")
        End If
        txtSearch.Focus()
    End Sub

    Private Sub txt_enterkeypressed(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown, txtAdd.KeyDown
        If e.KeyValue = Keys.Enter Then
            Select Case DirectCast(sender, TextBox).Name
                Case "txtSearch"
                    btnSearch.PerformClick()
                Case "txtAdd"
                    btnAdd.PerformClick()
            End Select
            ' Stops the Enter key from reaching the text box after the button click.
            e.SuppressKeyPress = True
        End If
    End Sub
End Class

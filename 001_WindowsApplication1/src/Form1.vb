Option Strict On
Option Explicit On

Public Class Form1

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        ' Nothing equals an empty string here, so blank input is skipped; spaces-only and
        ' duplicate names are still added.
        If txtAdd.Text = Nothing Then
        Else
            'add String from txtAdd Text Box into lst Box
            lstColors.Items.Add(txtAdd.Text)
        End If

        txtAdd.Clear()        'clear the text box
        txtAdd.Focus()        'set the focus to the text box

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        'remove string from lstBox at the selected index using RemoveAt Method
        If lstColors.SelectedIndex >= 0 Then
            ' SelectedIndex is -1 with nothing selected, which RemoveAt rejects.
            lstColors.Items.RemoveAt(lstColors.SelectedIndex)
        End If

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        Dim strList As New ArrayList

        'populate arraylist with the items of the listbox
        For intCount As Integer = 0 To lstColors.Items.Count - 1

            strList.Add(lstColors.Items(intCount))

        Next

        'test for a search string
        If strList.Contains(txtSearch.Text) = True Then

            ' Match is exact and case-sensitive; with duplicates the first is selected; no match
            ' leaves the selection unchanged.
            lstColors.SetSelected(strList.IndexOf(txtSearch.Text), True)

        End If

    End Sub

End Class

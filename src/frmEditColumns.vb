''' <summary>
''' Lets the user pick which columns of the main form's result grid are shown, and in what order. On
''' load, each list item's check box is copied from the visibility of the grid column named by the
''' item's Tag. Up and Down swap the first selected item with its neighbour. OK writes the checks
''' and the list order back to the grid, while Cancel closes without touching it.
''' </summary>
Public Class frmEditColumns

    Private Sub EditColumns_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '//Update the visibility of the listview in accordance with the datagridview's
        For intCount As Integer = 0 To lsvColumns.Items.Count - 1
            ' The Tag string must match a column name in dgvResult, since it is used as the key to
            ' look up the column.
            lsvColumns.Items(intCount).Checked = newMainFrm.dgvResult.Columns(lsvColumns.Items(intCount).Tag.ToString).Visible
        Next

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        '//Update the visibility of the datagridview in accordance with the listview's
        For intCount As Integer = 0 To lsvColumns.Items.Count - 1
            newMainFrm.dgvResult.Columns(lsvColumns.Items(intCount).Tag.ToString).Visible = lsvColumns.Items(intCount).Checked
            ' Display order follows list position, so the item at index 2 gets DisplayIndex 3.
            newMainFrm.dgvResult.Columns(lsvColumns.Items(intCount).Tag.ToString).DisplayIndex = intCount + 1
        Next
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUp.Click
        Dim x As Integer
        ' If no item is selected, the loop ends with x equal to Items.Count, which the guard below
        ' treats as nothing to move.
        For x = 0 To lsvColumns.Items.Count - 1
            If lsvColumns.Items(x).Selected Then
                Exit For
            End If
        Next
        If x = 0 OrElse x >= lsvColumns.Items.Count Then
            Exit Sub
        End If
        Dim selecteditem As ListViewItem = lsvColumns.Items(x)
        Dim previousitem As ListViewItem = lsvColumns.Items(x - 1)
        ' A ListViewItem cannot sit in the list twice, so slot x-1 gets a blank placeholder before
        ' previousitem is placed at x.
        lsvColumns.Items(x - 1) = New ListViewItem
        lsvColumns.Items(x) = previousitem
        lsvColumns.Items(x - 1) = selecteditem
        lsvColumns.Items(x - 1).Selected = True
    End Sub

    Private Sub cmdDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDown.Click
        Dim x As Integer
        For x = 0 To lsvColumns.Items.Count - 1
            If lsvColumns.Items(x).Selected Then
                Exit For
            End If
        Next
        ' This guard also covers no selection: with 5 items and none selected, x is 5, which is at
        ' least 4, so nothing moves.
        If x >= lsvColumns.Items.Count - 1 Then
            Exit Sub
        End If
        Dim selecteditem As ListViewItem = lsvColumns.Items(x)
        Dim previousitem As ListViewItem = lsvColumns.Items(x + 1)
        ' The blank placeholder frees selecteditem before the swap, as in cmdUp_Click.
        lsvColumns.Items(x + 1) = New ListViewItem
        lsvColumns.Items(x) = previousitem
        lsvColumns.Items(x + 1) = selecteditem
        lsvColumns.Items(x + 1).Selected = True
    End Sub

    Private Sub lsvColumns_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsvColumns.SelectedIndexChanged
        Dim x As Integer
        For x = 0 To lsvColumns.Items.Count - 1
            If lsvColumns.Items(x).Selected Then
                Exit For
            End If
        Next
        ' With no selection, x equals Items.Count, so both buttons stay enabled and the click
        ' handlers' guards do nothing.
        If x = 0 Then
            cmdUp.Enabled = False
        Else
            cmdUp.Enabled = True
        End If
        If x = lsvColumns.Items.Count - 1 Then
            cmdDown.Enabled = False
        Else
            cmdDown.Enabled = True
        End If

    End Sub
End Class

' Lets the user pick, order and tick columns of newMainFrm.dgvResult, then writes the grid's rows
' to a CSV or HTML file and opens it. Each list item's Tag holds a grid column name, which is used
' to look up both columns and cells. Load copies each column's visibility into the check boxes,
' and the up and down buttons swap neighbouring items. The export button's caption holds the step.
' The first click swaps panel g1 for g2. The second applies the list's order and ticks to the
' grid, writes the file and closes the form. Button1 goes back to the first step.
Imports System.IO
Public Class frmExport

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub frmExport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim i As Integer

        For i = 0 To lsvColumns.Items.Count - 1
            ' A Tag that names no grid column makes the column lookup fail here.
            lsvColumns.Items.Item(i).Checked = newMainFrm.dgvResult.Columns(lsvColumns.Items(i).Tag.ToString).Visible
        Next

    End Sub

    Private Sub cmdUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUp.Click
        Dim i As Integer
        ' Only the first selected item is moved.
        For i = 0 To lsvColumns.Items.Count - 1
            If lsvColumns.Items.Item(i).Selected Then
                Exit For
            End If
        Next
        ' With nothing selected the loop leaves i equal to the item count.
        If i = lsvColumns.Items.Count Then
            Exit Sub
        End If
        Dim tmp As ListViewItem
        Dim tmp2 As ListViewItem
        tmp = lsvColumns.Items(i)
        ' The button is disabled for the first item by lsvColumns_SelectedIndexChanged, so i - 1
        ' is normally a valid index.
        tmp2 = lsvColumns.Items(i - 1)
        ' A ListViewItem can sit in only one place at a time. A blank item first frees slot i - 1,
        ' which releases tmp2 so it can go to slot i. That releases tmp, which can then go to slot
        ' i - 1.
        lsvColumns.Items(i - 1) = New ListViewItem
        lsvColumns.Items(i) = tmp2
        lsvColumns.Items(i - 1) = tmp
        ' The moved item is reselected so repeated clicks keep moving it.
        lsvColumns.Items(i - 1).Selected = True
    End Sub

    Private Sub cmdDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDown.Click
        Dim i As Integer
        For i = 0 To lsvColumns.Items.Count - 1
            If lsvColumns.Items.Item(i).Selected Then
                Exit For
            End If
        Next
        ' Same rule as in cmdUp_Click: the item count means no item is selected.
        If i = lsvColumns.Items.Count Then
            Exit Sub
        End If
        Dim tmp As ListViewItem
        Dim tmp2 As ListViewItem
        tmp = lsvColumns.Items(i)
        ' Mirrors cmdUp_Click. The button is disabled for the last item.
        tmp2 = lsvColumns.Items(i + 1)
        lsvColumns.Items(i + 1) = New ListViewItem
        lsvColumns.Items(i) = tmp2
        lsvColumns.Items(i + 1) = tmp
        lsvColumns.Items(i + 1).Selected = True
    End Sub

    Private Sub lsvColumns_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsvColumns.SelectedIndexChanged
        Dim i As Integer
        For i = 0 To lsvColumns.Items.Count - 1
            If lsvColumns.Items.Item(i).Selected Then
                Exit For
            End If
        Next
        ' With five items, selecting item 0 disables Up and selecting item 4 disables Down. With
        ' no selection, i is 5 and both stay enabled.
        If i = 0 Then
            cmdUp.Enabled = False
        Else
            cmdUp.Enabled = True
        End If
        If i = lsvColumns.Items.Count - 1 Then
            cmdDown.Enabled = False
        Else
            cmdDown.Enabled = True
        End If
    End Sub

    Private Sub cmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport.Click

        ' "&Next" marks the first step: panel g2 is shown in g1's place and the caption becomes
        ' "&Export".
        If cmdExport.Text = "&Next" Then
            g2.Location = g1.Location
            g1.Visible = False
            g2.Visible = True
            Button1.Enabled = True
            cmdExport.Text = "&Export"
            Exit Sub
        End If
        Dim result As DialogResult

        Dim row As DataGridViewRow
        Dim cs As ListViewItem


        Dim ColumnsName As String = ""


        ' One row or fewer is treated as no result to export.
        If newMainFrm.dgvResult.Rows.Count <= 1 Then
            MsgBox("No duplicate files has been found!" & vbCrLf & "First you must perform a search and find at least one duplicate file.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Error")
            Exit Sub
        End If

        Dim i As Integer
        For i = 0 To lsvColumns.Items.Count - 1 'Change DataGridView columns order and visibility

            newMainFrm.dgvResult.Columns.Item(lsvColumns.Items(i).Tag.ToString).Visible = lsvColumns.Items.Item(i).Checked
            ' List position i becomes display index i + 1, so the third item gets 3 and the grid
            ' shows columns in the list's order.
            newMainFrm.dgvResult.Columns.Item(lsvColumns.Items(i).Tag.ToString).DisplayIndex = i + 1
        Next


        If optCSV.Checked = True Then
            SaveFileDialog1.Filter = "CSV files|*.csv"
            result = SaveFileDialog1.ShowDialog()
            If result = DialogResult.Cancel Then
                Exit Sub
            End If
            ' FileMode.Create overwrites an existing file of that name.
            Using sw As New StreamWriter(New FileStream(SaveFileDialog1.FileName, FileMode.Create))

            For Each cs In lsvColumns.CheckedItems()
                ' Every name gets a leading comma, which Substring(1) then drops: ",Name,Size"
                ' becomes "Name,Size".
                ColumnsName = ColumnsName & "," & cs.Text
            Next

            ColumnsName = ColumnsName.Substring(1)
            sw.WriteLine(ColumnsName)

            ColumnsName = ""


            For Each row In newMainFrm.dgvResult.Rows
                For Each cs In lsvColumns.CheckedItems()
                    ' Only cell values go through ConvertComma. Header texts are written as they
                    ' are.
                    ColumnsName = ColumnsName & "," & ConvertComma(row.Cells(cs.Tag.ToString).Value.ToString)
                Next
                ColumnsName = ColumnsName.Substring(1)
                sw.WriteLine(ColumnsName)
                ColumnsName = ""
            Next

            End Using
            Try
                ' Opens the file with its associated program. A failure is only reported, and the
                ' form still closes.
                Process.Start(SaveFileDialog1.FileName)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try


        Else


            SaveFileDialog1.Filter = "HTML Files|*.html"
            result = SaveFileDialog1.ShowDialog()
            If result = DialogResult.Cancel Then
                Exit Sub
            End If
            Using sw As New StreamWriter(New FileStream(SaveFileDialog1.FileName, FileMode.Create))
            sw.WriteLine("<HTML><HEAD><TITLE>Found mp3 duplicates</TITLE></HEAD><BODY>")
            sw.WriteLine("<TABLE border=2>")
            sw.WriteLine("<TR>")
            For Each cs In lsvColumns.CheckedItems()
                sw.WriteLine("<TD>" & cs.Text & "</TD>")
            Next
            sw.WriteLine("</TR>")
            For Each row In newMainFrm.dgvResult.Rows
                ' The row's back colour name becomes the HTML row colour, so the grid's row
                ' colouring carries over.
                sw.WriteLine("<TR bgcolor=""" & row.DefaultCellStyle.BackColor.Name & """>")
                For Each cs In lsvColumns.CheckedItems()
                    ' Cell values are escaped by ConvertSpace. Header texts are written unescaped.
                    sw.Write(" <TD>" & ConvertSpace(row.Cells(cs.Tag.ToString).Value.ToString) & "</TD>")
                Next
                sw.WriteLine()
                sw.WriteLine("</TR>")
            Next
            sw.WriteLine("</BODY></HTML>")
            End Using

            Try
                Process.Start(SaveFileDialog1.FileName)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
        Me.Close()

    End Sub

    Private Function ConvertSpace(ByVal Value As String) As String
        If Value = "" Then
            ' An empty value becomes a non-breaking space so the table cell is not empty.
            Return "&nbsp;"
        Else
            ' The & is replaced first so the entities added after it are not escaped again; "<"
            ' becomes "&lt;", not "&amp;lt;".
            Return Value.Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;").Replace("""", "&quot;")
        End If
    End Function

    Private Function ConvertComma(ByVal Value As String) As String
        ' A value holding a comma, a quote or a line break is quoted, with its quotes doubled.
        If Value.IndexOfAny((",""" & vbCrLf).ToCharArray) < 0 Then Return Value
        Return """" & Value.Replace("""", """""") & """"
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Restores the first step's caption so the next export click shows g2 again.
        cmdExport.Text = "&Next"
        Button1.Enabled = False
        g1.Show()
        g2.Hide()
    End Sub
End Class

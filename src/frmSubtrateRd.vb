' Dialog form whose grid accepts only numbers; OK and Cancel set the result the caller reads.
Option Compare Text

Imports System.Windows.Forms

Public Class frmSubtrateRd
    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub grdRdkLM_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) _
        Handles grdRdkLM.CellValidating
        ' The blank new row is skipped so it never fails validation.
        If grdRdkLM.Rows(e.RowIndex).IsNewRow Then
            Return
        End If

        Dim DummyVar As Double

        If Not Double.TryParse(e.FormattedValue.ToString, DummyVar) Then
            ' Cancelling keeps focus in the cell; indices display 1-based, so row 0, column 2
            ' reads row 1, column 3.
            e.Cancel = True
            MessageBox.Show("Must enter a number in cell at row " & _
                       e.RowIndex + 1 & " and column " & e.ColumnIndex + 1 & ".", _
                       "Error in input", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf e.ColumnIndex = 2 And e.FormattedValue <= 0 Then
            e.Cancel = True
        End If
    End Sub
End Class

''' <summary>
''' Shows a table of time and pressure pairs in a grid and plots them on a graph. The constructor
''' fills the grid from an n-by-2 array and sets the pressure labels for the chosen unit system. The
''' Load handler, and every committed cell edit or row removal, rebuilds the array from the grid
''' through getPr and replots it. Cell validation rejects text that is not a number. The public
''' getPr also lets other code read the table back as an array.
''' </summary>
Public Class frmAppliedPressure

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Setting DialogResult before closing lets code that showed the form with ShowDialog tell
        ' OK from Cancel.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fixed at construction; it chooses the kPa or psi labels.
    ''' </summary>
    Private SoftwareUnits As frmMain.Units

    ''' <summary>
    ''' In r, column 0 is time and column 1 is pressure; if r is Nothing, the grid starts empty.
    ''' </summary>
    Public Sub New(units As frmMain.Units, r As Double(,))

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SoftwareUnits = units

        ' Load data
        LoadData(r, grdAppliedPressure)

        ' Initialize graph
        If SoftwareUnits = frmMain.Units.Metric Then
            initializeGraph(gphAppliedPressure, "Time (ms)", "Pressure (kPa)", "Applied Pressure", "")
            ' Clearing the curves leaves the graph blank until the Load handler plots the grid
            ' data.
            gphAppliedPressure.GraphPane.CurveList.Clear()
            grdAppliedPressure.Columns(1).HeaderText = "Pressure (kPa)"
        ElseIf SoftwareUnits = frmMain.Units.USCustomary Then
            initializeGraph(gphAppliedPressure, "Time (ms)", "Pressure (psi)", "Applied Pressure", "")
            gphAppliedPressure.GraphPane.CurveList.Clear()
            grdAppliedPressure.Columns(1).HeaderText = "Pressure (psi)"
        End If


    End Sub

    ''' <summary>
    ''' Stores each value as text with three decimals, so 2.5 shows as "2.500".
    ''' </summary>
    Private Sub LoadData(ByRef r As Double(,), ByRef control As DataGridView)

        Dim i As Integer
        If r IsNot Nothing Then
            ' Row i matches array row i only if the grid has no data rows when this is called.
            For i = 0 To r.GetUpperBound(0)
                control.Rows.Add()
                control.Item(0, i).Value = r(i, 0).ToString("n3")
                control.Item(1, i).Value = r(i, 1).ToString("n3")
            Next
            control.Update()
            control.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Runs once an edit is committed, so the plot follows each accepted change.
    ''' </summary>
    Private Sub grdAppliedPressure_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdAppliedPressure.CellEndEdit

        Dim r As Double(,) = getPr()
        plotData(gphAppliedPressure, r, "Pressure", 0, 1, True, False, False, "", "")

    End Sub

    Private Sub grdAppliedPressure_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles grdAppliedPressure.CellValidating
        Dim newValue As Double

        ' The old message is cleared first, so a corrected entry drops it.
        grdAppliedPressure.Rows(e.RowIndex).ErrorText = ""
        ' The blank new-entry row is skipped, so leaving it empty never blocks focus.
        If grdAppliedPressure.Rows(e.RowIndex).IsNewRow Then Return

        ' Cancelling keeps the user in the cell until a number is entered.
        If Not Double.TryParse(e.FormattedValue.ToString(), newValue) Then
            e.Cancel = True
            grdAppliedPressure.Rows(e.RowIndex).ErrorText = "Please enter a number."
        End If
    End Sub

    Private Sub grdAppliedPressure_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles grdAppliedPressure.RowsRemoved

        Dim r As Double(,) = getPr()
        plotData(gphAppliedPressure, r, "Pressure", 0, 1, True, False, False, "", "")

    End Sub

    ''' <summary>
    ''' With three data rows plus the new-entry row, Rows.Count is 4, so the array is redimensioned
    ''' to (2, 1), which gives three rows.
    ''' </summary>
    Public Function getPr() As Double(,)

        Dim r As Double(,)
        ' The last grid row is the blank new-entry row, so it is left out. One blank row, or none
        ' (Mono raises RowsRemoved while the designer adds the columns), gives an empty array.
        ReDim r(Math.Max(grdAppliedPressure.Rows.Count - 2, -1), 1)
        For i = 0 To grdAppliedPressure.RowCount - 2
            r(i, 0) = grdAppliedPressure.Item(0, i).Value
            r(i, 1) = grdAppliedPressure.Item(1, i).Value
        Next

        Return r
    End Function

    ''' <summary>
    ''' The context-menu items pass the grid to shared helpers.
    ''' </summary>
    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click
        CopyFromDGV(grdAppliedPressure)
    End Sub

    Private Sub PasteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteToolStripMenuItem.Click
        PasteNumericDataToDGV(grdAppliedPressure, False)
    End Sub

    Private Sub ClearAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearAllToolStripMenuItem.Click
        ClearDGV(grdAppliedPressure)
    End Sub

    Private Sub DeleteRowsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteRowsToolStripMenuItem.Click
        DeleteDGVRows(grdAppliedPressure)
    End Sub

    ''' <summary>
    ''' Plots the rows the constructor loaded, so the data shows when the form opens.
    ''' </summary>
    Private Sub frmAppliedPressure_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim r As Double(,) = getPr()
        plotData(gphAppliedPressure, r, "Pressure", 0, 1, True, False, False, "", "")
    End Sub
End Class

' Shared WinForms helpers: enum members get user-facing labels from their Description attributes,
' and native balloon tooltips are shown through a DLL call. The module also copies, pastes, clears
' and loads DataGridView contents, checks textbox numbers, finds the row holding the largest or
' smallest value in a numeric table, and exports ZedGraph charts as images. Every validator takes
' a late-bound sender and, on bad input, calls DisplayToolTip, which passes the sender's window
' handle and its parent's handle from GetParent to XBalloonMsgShow. PasteNumericDataToDGV reads
' the clipboard twice: first to check that every piece is numeric, then to split it into rows and
' cells for the grid. Option Compare Text makes string comparisons such as the empty-cell test
' case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports System.Reflection
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports ZedGraph

Module modTools




    ''' <summary>
    ''' GetDescription turns each member's Description text into its display label, so
    ''' Substrate.SteelRigid shows as "Steel (Rigid)".
    ''' </summary>
    Public Enum Substrate
        <Description("Concrete (Elastic)")> Concrete
        <Description("Masonry (Elastic)")> Masonry
        <Description("Steel (Rigid)")> SteelRigid
        <Description("Custom (Inelastic)")> CustomElastic
    End Enum

    ''' <summary>
    ''' The Description strings are the labels users see; GetDescription falls back to the member
    ''' name if one is removed.
    ''' </summary>
    Public Enum SubstratedSupportedEdges
        <Description("All Sides")> AllSides
        <Description("Top & Bottom")> TopBottom
    End Enum


    ''' <summary>
    ''' Display labels for the four views come from these Description attributes via GetDescription.
    ''' </summary>
    Public Enum View
        <Description("Window Properties")> ResistanceCurve
        <Description("Displacement Time-Histories")> TDOFResults
        <Description("Window Hysteresis")> Hysteresis
        <Description("Anchor Design")> AnchorDesign
    End Enum

    ''' <summary>
    ''' Window handles, flags, the timeout and the rect pointer are all passed as 32-bit Integers,
    ''' so callers must narrow handles with ToInt32 as DisplayToolTip does.
    ''' </summary>
    Declare Function XBalloonMsgShow Lib _
   "\Tools\XBalloonMsg\XBalloonMsgDll.dll" ( _
   ByVal lpszTitle As String, _
   ByVal lpszMsg As String, _
   ByVal hCtrl As Integer, _
   ByVal hParent As Integer, _
   ByVal hInstance As Integer, _
   ByVal hIcon As Integer, _
   ByVal bUseBalloonTips As Integer, _
   ByVal nTimeOutSeconds As Integer, _
   ByVal pRect As Integer, _
   ByVal bSubclassParent As Integer) As Integer

    Declare Function GetFocus Lib "user32.dll" () As Integer
    ''' <summary>
    ''' DisplayToolTip uses this to pass the balloon's parent window handle alongside the control's
    ''' own handle.
    ''' </summary>
    Declare Function GetParent Lib "user32.dll" (ByVal hwnd As Integer) As Integer
    Declare Function WindowFromPoint Lib "user32.dll" Alias "WindowFromPoint" (ByVal p As Point) As IntPtr


    'Based on Enum... return Enum description... <Description("Users perspective")>
    Public Function GetDescription(ByVal currentEnum As [Enum]) As String
        Dim description As String = String.Empty
        ' The field is found by the name that ToString gives the value, so the value must be a
        ' single defined member; a combined or undefined value has no matching field to read an
        ' attribute from.
        Dim fieldInfo As FieldInfo = currentEnum.[GetType]().GetField(currentEnum.ToString())
        Dim descriptionAttribute As DescriptionAttribute = DirectCast(Attribute.GetCustomAttribute(fieldInfo, GetType(DescriptionAttribute)), DescriptionAttribute)

        ' A member without a Description attribute falls back to its code name, e.g. a bare member
        ' Foo returns "Foo".
        If descriptionAttribute IsNot Nothing Then
            description = descriptionAttribute.Description
        Else
            description = currentEnum.ToString()
        End If

        Return description
    End Function



    ''' <summary>
    ''' The sender is late-bound and must expose a Handle property; its handle and parent handle go
    ''' to the DLL, with instance, timeout and rect passed as 0 and the balloon-style flag as 1.
    ''' </summary>
    Public Sub DisplayToolTip(ByRef sender As Object, title As String, message As String, icon As Integer)

        'Call the Declare
        XBalloonMsgShow(title, message, sender.Handle.ToInt32, _
                        GetParent(sender.Handle.ToInt32), 0, _
                        3, 1, 0, _
                        0, 0)

    End Sub

    ''' <summary>
    ''' Copies only the selected cells; with nothing selected it returns quietly without touching
    ''' the clipboard.
    ''' </summary>
    Public Sub CopyFromDGV(ByRef dgv As DataGridView)
        'Copy to clipboard function

        If Not (dgv.GetCellCount(DataGridViewElementStates.Selected) > 0) Then
            Return
        End If

        Try
            Clipboard.SetDataObject(dgv.GetClipboardContent())
        Catch ex As System.Runtime.InteropServices.ExternalException
            MsgBox("The Clipboard could not be accessed. Please try again.")
            Return
        End Try

    End Sub

   Public Sub ClearDGV(ByRef dgv As DataGridView)
        dgv.Rows.Clear()
    End Sub


    ''' <summary>
    ''' Works only on whole-row selections; selecting cells alone leaves SelectedRows empty and
    ''' shows the message instead.
    ''' </summary>
    Public Sub DeleteDGVRows(ByRef dgv As DataGridView)

        If dgv.SelectedRows.Count = 0 Then
            MsgBox("Select the entire row using the button to the left of the cell you wish to delete.", vbOKOnly, "Cannot delete rows")
            Return
        End If


        For Each mydgvRow As DataGridViewRow In dgv.SelectedRows
            ' The count is rechecked before each removal, so deletion stops once one row is left;
            ' if all three rows of a three-row grid are selected, two are removed.
            If dgv.Rows.Count > 1 Then
                dgv.Rows.Remove(mydgvRow)
            End If
        Next
    End Sub


    ''' <summary>
    ''' Rows are appended in order into an emptied grid, so grid row index equals array row index;
    ''' num_rows and num_cols must not exceed the array bounds or the grid's column count.
    ''' </summary>
    Public Sub LoadDGVDataFrom2DArray(ByRef dgv As DataGridView, ByRef r(,) As Double, num_rows As Integer, num_cols As Integer)

        dgv.Rows.Clear()

        Dim row As Integer
        Dim col As Integer

        For row = 0 To num_rows - 1

            dgv.Rows.Add()

            For col = 0 To num_cols - 1
                dgv.Item(col, row).Value = r(row, col)
            Next
        Next

        ' Update followed by Refresh makes the grid repaint at once with the new values.
        dgv.Update()
        dgv.Refresh()

    End Sub

    Public Sub PasteNumericDataToDGV(ByRef dgv As DataGridView, bolPositiveValuesOnly As Boolean)
        Dim r() As String
        Dim c() As String
        Dim j As Integer
        Dim i As Integer
        Dim n As Integer
        Dim row As Integer
        Dim col As Integer
        Dim bolIsError As Boolean = False

        'Check clipboard data is numeric and split by row and column after copy/paste operation
        Dim rowSplitter = New String() {vbCr & vbLf, vbLf, vbTab}
        ' This first pass splits on line breaks and tabs and drops empty pieces, so
        ' "1<tab>2<newline>3<tab>4" yields 1, 2, 3, 4, and any non-numeric piece aborts before the
        ' grid is cleared.
        Dim lines = Clipboard.GetText().Split(rowSplitter, StringSplitOptions.RemoveEmptyEntries)
        For Each line As String In lines
            If IsNumeric(line) = False Then
                MsgBox("Data must contain numeric values only.", MsgBoxStyle.Critical, "Check copied data")
                Exit Sub
            End If
        Next

        'Separate clipboard data by rows and columns
        r = Clipboard.GetText().Split(Environment.NewLine)

        'Clear Results data grid view
        dgv.Rows.Clear()

        ' j follows the grid row being filled; n is the starting column and stays 0, so every line
        ' fills from the first column.
        j = 0 'row index
        n = 0 'col index

        Try

            'Extract values and populate datagrid cells
            For row = 0 To r.Length - 1

                ' Cells on a line are tab-separated; leading whitespace on a cell is trimmed off
                ' before it is stored and tested.
                c = r(row).Split(Chr(9))
                col = n
                dgv.Rows.Add()

                For i = 0 To c.Length - 1

                    ' Extra cells past the last grid column are skipped for that line only; the
                    ' flag makes one warning appear after all lines are pasted.
                    If col > dgv.ColumnCount - 1 Then
                        bolIsError = True
                        Exit For
                    End If

                    If j > dgv.Rows.Count - 1 Then
                        MsgBox("too many rows")
                        Exit Sub
                    End If

                    With dgv.Item(col, j)
                        .Value = c(i).TrimStart
                    End With
                    col = col + 1

                    ' Empty cells are kept as blanks; any other non-numeric cell stops the paste,
                    ' leaving the cells written before it in the grid.
                    If Not IsNumeric(c(i).TrimStart) And Not c(i).TrimStart = "" Then
                        MsgBox("Data must contain numeric values only.", MsgBoxStyle.Critical, "Check copied data")
                        Exit Sub
                    End If

                    ' With bolPositiveValuesOnly set, a cell such as "-3" gives Val -3 and stops
                    ' the paste; a blank cell gives Val 0 and passes.
                    If bolPositiveValuesOnly And Val(c(i).TrimStart) < 0 Then
                        MsgBox("Data must contain positive numeric values only.", MsgBoxStyle.Critical, "Check copied data")
                        Exit Sub
                    End If


                Next

                j = j + 1

            Next

            ' A line end after the last line adds a blank row, second to last above the new-row
            ' placeholder; it is removed. Without that line end the last row holds data and stays.
            If r(r.Length - 1).Trim = "" Then dgv.Rows.RemoveAt(dgv.Rows.Count - 2)


            If bolIsError = True Then
                MsgBox("Data contains too many columns. Pasted results may have errors.", MsgBoxStyle.Critical, "Check copied data")
            End If


        Catch Exception As System.ArgumentOutOfRangeException
            ' Reached, for example, when the grid holds fewer than two rows, so RemoveAt(Count -
            ' 2) gets a negative index.
            MsgBox(Exception.ToString)
            MsgBox("Data must be nx2 to be pasted properly. Check the data copied to the clipboard.", MsgBoxStyle.Critical, "Check copied data")
        End Try


    End Sub


    ''' <summary>
    ''' Returns True only for numeric text of zero or more. Non-numeric text is cleared, refocused
    ''' and colored orange with a tooltip. Empty text returns False with no tooltip and no color
    ''' change.
    ''' </summary>
    Function PositiveNumbersOnly(sender As Object, e As System.EventArgs, title As String) As Boolean

        PositiveNumbersOnly = False

        'verify number entered
        If Not IsNumeric(sender.Text) And sender.text <> "" Then
            DisplayToolTip(sender, title, "Must enter a number.", 1)
            sender.text = ""
            sender.focus()
            sender.BackColor = System.Drawing.Color.Orange
            PositiveNumbersOnly = False
            Exit Function
        End If

        ' The empty ElseIf body lets values of 0 or more fall through to the success lines that
        ' restore the window color.
        If Not IsNumeric(sender.Text) Then
            Exit Function
        ElseIf Val(sender.Text) >= 0 Then
        Else
            DisplayToolTip(sender, title, title + " must be a positive number.", 1)
            sender.text = ""
            sender.focus()
            sender.BackColor = System.Drawing.Color.Orange
            PositiveNumbersOnly = False
            Exit Function
        End If

        sender.BackColor = System.Drawing.SystemColors.Window
        PositiveNumbersOnly = True

    End Function


    ''' <summary>
    ''' Like PositiveNumbersOnly but zero is also rejected; "0" and "-1" get the same tooltip, and
    ''' both clear the box.
    ''' </summary>
    Function PositiveNonzeroNumbersOnly(sender As Object, e As System.EventArgs, title As String) As Boolean

        PositiveNonzeroNumbersOnly = False

        'verify number entered
        If Not IsNumeric(sender.Text) And sender.text <> "" Then
            DisplayToolTip(sender, title, "Must enter a number.", 1)
            sender.text = ""
            sender.focus()
            sender.BackColor = System.Drawing.Color.Orange
            PositiveNonzeroNumbersOnly = False
            Exit Function
        End If


        If Not IsNumeric(sender.Text) Then
            Exit Function
        ElseIf Val(sender.Text) < 0 Then
            DisplayToolTip(sender, title, title + " must be a non-zero positive number.", 1)
            sender.text = ""
            sender.focus()
            sender.BackColor = System.Drawing.Color.Orange
            PositiveNonzeroNumbersOnly = False
            Exit Function
        ElseIf Val(sender.text) = 0 Then
            DisplayToolTip(sender, title, title + " must be a non-zero positive number.", 1)
            sender.text = ""
            sender.focus()
            sender.BackColor = System.Drawing.Color.Orange
            PositiveNonzeroNumbersOnly = False
            Exit Function
        End If

        sender.BackColor = System.Drawing.SystemColors.Window
        PositiveNonzeroNumbersOnly = True

    End Function


    ''' <summary>
    ''' Unlike the other validators, empty text counts as valid here and returns True with the
    ''' normal window color.
    ''' </summary>
    Function NumbersOnly(sender As Object, e As System.EventArgs, title As String) As Boolean

        NumbersOnly = False

        'verify number entered
        If Not IsNumeric(sender.Text) And sender.text <> "" Then
            DisplayToolTip(sender, title, "Must enter a number.", 1)
            sender.text = ""
            sender.focus()
            sender.BackColor = System.Drawing.Color.Orange
            NumbersOnly = False
            Exit Function
        Else
            sender.BackColor = System.Drawing.SystemColors.Window
            NumbersOnly = True
            Exit Function
        End If

    End Function


    ''' <summary>
    ''' Zero is accepted as negative here: "0" skips the &gt; 0 branch and returns True. Each branch
    ''' ends at End If rather than exiting, and empty text returns False.
    ''' </summary>
    Function NegativeNumbersOnly(sender As Object, e As System.EventArgs, title As String) As Boolean
        NegativeNumbersOnly = False

        'verify number entered
        If Not IsNumeric(sender.Text) And sender.text <> "" Then
            DisplayToolTip(sender, title, "Must enter a number.", 1)
            sender.text = ""
            sender.focus()
            sender.BackColor = System.Drawing.Color.Orange
            NegativeNumbersOnly = False

        ElseIf Not IsNumeric(sender.Text) Then
            Exit Function

        ElseIf Val(sender.Text) > 0 Then
            DisplayToolTip(sender, title, title + " must be a negative number.", 1)
            sender.text = ""
            sender.focus()
            sender.BackColor = System.Drawing.Color.Orange
            NegativeNumbersOnly = False
        Else
            sender.BackColor = System.Drawing.SystemColors.Window
            NegativeNumbersOnly = True
        End If

    End Function


    ''' <summary>
    ''' Positive and zero inputs get separate tooltip messages; "-2.5" returns True and restores the
    ''' window color.
    ''' </summary>
    Function NegativeNonzeroNumbersOnly(sender As Object, e As System.EventArgs, title As String) As Boolean
        NegativeNonzeroNumbersOnly = False

        'verify number entered
        If Not IsNumeric(sender.Text) And sender.text <> "" Then
            DisplayToolTip(sender, title, "Must enter a number.", 1)
            sender.text = ""
            sender.focus()
            sender.BackColor = System.Drawing.Color.Orange
            NegativeNonzeroNumbersOnly = False

        ElseIf Not IsNumeric(sender.Text) Then
            Exit Function

        ElseIf Val(sender.Text) > 0 Then
            DisplayToolTip(sender, title, title + " must be a negative number.", 1)
            sender.text = ""
            sender.focus()
            sender.BackColor = System.Drawing.Color.Orange
            NegativeNonzeroNumbersOnly = False
        ElseIf Val(sender.text) = 0 Then
            DisplayToolTip(sender, title, title + " must be a non-zero negative number.", 1)
            sender.text = ""
            sender.focus()
            sender.BackColor = System.Drawing.Color.Orange
            NegativeNonzeroNumbersOnly = False
        Else
            sender.BackColor = System.Drawing.SystemColors.Window
            NegativeNonzeroNumbersOnly = True
        End If

    End Function


    Public Function CreateFont(fontName As String, fontSize As Integer, isBold As Boolean, isItalic As Boolean, isStrikeout As Boolean) As Font

        ' The style flags are combined bitwise, so bold and italic together give Bold Or Italic.
        Dim fStyle As FontStyle = FontStyle.Regular
        If isBold Then fStyle = fStyle Or FontStyle.Bold
        If isItalic Then fStyle = fStyle Or FontStyle.Italic
        If isStrikeout Then fStyle = fStyle Or FontStyle.Strikeout

        Return New Font(fontName, fontSize, fStyle)

    End Function


    ''' <summary>
    ''' Returns the row index of the largest value in column j. The &lt;= test moves ties to the
    ''' last occurrence, so values 5, 7, 7 give index 2. An empty list returns 0.
    ''' </summary>
    Public Function FindMax(ByVal r As List(Of Double()), j As Integer) As Integer

        FindMax = 0
        Dim i As Integer

        For i = 0 To r.Count - 1
            If i = 0 Then
                FindMax = 0
            Else
                If r(FindMax)(j) <= r(i)(j) Then
                    FindMax = i
                End If
            End If
        Next

    End Function

    ''' <summary>
    ''' Same search over the array's first dimension; GetUpperBound(0) is the last row index.
    ''' </summary>
    Public Function FindMax(ByVal r(,) As Double, j As Integer) As Integer

        FindMax = 0
        Dim i As Integer

        For i = 0 To r.GetUpperBound(0)
            If i = 0 Then
                FindMax = 0
            Else
                If r(FindMax, j) <= r(i, j) Then
                    FindMax = i
                End If
            End If
        Next

    End Function


    ''' <summary>
    ''' Returns the row index of the smallest value in column j. The &gt;= test moves ties to the
    ''' last occurrence, so values 3, 1, 1 give index 2. An empty list returns 0.
    ''' </summary>
    Public Function FindMin(ByVal r As List(Of Double()), j As Integer) As Integer

        FindMin = 0
        Dim i As Integer
        For i = 0 To r.Count - 1
            If i = 0 Then
                FindMin = 0
            Else
                If r(FindMin)(j) >= r(i)(j) Then
                    FindMin = i
                End If
            End If
        Next

    End Function

    ''' <summary>
    ''' Same search as the list overload, over rows 0 to GetUpperBound(0) of the array.
    ''' </summary>
    Public Function FindMin(ByVal r(,) As Double, j As Integer) As Integer

        FindMin = 0
        Dim i As Integer
        For i = 0 To r.GetUpperBound(0)
            If i = 0 Then
                FindMin = 0
            Else
                If r(FindMin, j) >= r(i, j) Then
                    FindMin = i
                End If
            End If
        Next

    End Function

    Public Function GeneratePDFEngineeringReport(ByVal pdfpath As String, ByRef AA As clsAnchorAnalysis, ByRef Database As WindowDatabase, ByRef gphAnchorForces As ZedGraphControl) As String


    End Function

    ''' <summary>
    ''' The chart is rendered as it currently looks and always written in PNG format, whatever
    ''' extension the path has.
    ''' </summary>
    Public Sub SaveZedGraphImage(ByVal path As String, ByRef graph As ZedGraph.ZedGraphControl)
        graph.GetImage().Save(path, System.Drawing.Imaging.ImageFormat.Png)
    End Sub

    ''' <summary>
    ''' Returns the rendered chart image without saving it, for callers that embed or process the
    ''' image themselves.
    ''' </summary>
    Public Function SaveZedGraphImage(ByRef graph As ZedGraph.ZedGraphControl) As System.Drawing.Image
        Return graph.GetImage()
    End Function

End Module

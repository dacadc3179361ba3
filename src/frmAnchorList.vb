''' <summary>
''' Shows two lists from an anchor collection and copies one of them as text. On load, each row of
''' NormalizedEdgeForces fills lstvMain from its first three entries, and each anchor fills
''' lstvAnchor with its ID, share of total force and position, so AnchorList must be assigned before
''' the form loads. Button1 builds tab-separated text, a header of lstvMain column titles and then
''' one line per item, and puts it on the clipboard in place of what was there.
''' </summary>
Public Class frmAnchorList
    Public AnchorList As clsAnchorList
    Private Sub frmAnchorList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lstvMain.Items.Clear()
        For ii = 0 To AnchorList.NormalizedEdgeForces.Count - 1
            Dim item = New ListViewItem(AnchorList.NormalizedEdgeForces(ii)(0))
            item.SubItems.Add(AnchorList.NormalizedEdgeForces(ii)(1))
            item.SubItems.Add(AnchorList.NormalizedEdgeForces(ii)(2))
            lstvMain.Items.Add(item)
        Next

        lstvAnchor.Items.Clear()
        For ii = 0 To AnchorList.Count - 1
            Dim item = New ListViewItem(AnchorList(ii).ID)
            item.SubItems.Add(AnchorList(ii).PercentTotalForce)
            item.SubItems.Add(AnchorList(ii).AnchorPosition)
            lstvAnchor.Items.Add(item)
        Next
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Clipboard.Clear()

        Dim sCopiedData As String = ""
        For i = 0 To Me.lstvMain.Columns.Count - 1
            sCopiedData = sCopiedData & Me.lstvMain.Columns(i).Text & vbTab
        Next i
        sCopiedData = sCopiedData & vbCrLf

        For i = 0 To Me.lstvMain.Items.Count - 1
            sCopiedData = sCopiedData & Me.lstvMain.Items(i).Text & vbTab & Me.lstvMain.Items(i).SubItems(1).Text & vbTab & Me.lstvMain.Items(i).SubItems(2).Text & vbCrLf

        Next i
        Clipboard.SetText(sCopiedData)
    End Sub
End Class

Module ExtensionMethods
    'This is used to improve performance of the datagridview
    'see this place for more details http://www.codeproject.com/Articles/240809/GridView-for-Winforms
    Public Sub DoubleBuffered(dgv As DataGridView, setting As Boolean)
        Dim dgvType As Type = dgv.[GetType]()
        ' DoubleBuffered is protected on Control, so it can only be reached by reflection over
        ' non-public instance members.
        Dim pi As System.Reflection.PropertyInfo = dgvType.GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
        pi.SetValue(dgv, setting, Nothing)
    End Sub
End Module

Namespace Forms
''' <summary>
''' Progress of a long task: the bar advances, and the text shows the step, each time the task
''' records a step in its progress table.
''' </summary>
Public Class xFrmProgress

    Private ReadOnly ProgressTable As DataTable

    Public Sub New(ByVal ProgressTable As DataTable)
        InitializeComponent()
        Me.ProgressTable = ProgressTable
        AddHandler ProgressTable.RowChanged, AddressOf ProgressTable_RowChanged
    End Sub

    Private Sub ProgressTable_RowChanged(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
        If e.Action <> DataRowAction.Add Then Return
        Me.ProgressBarControl1.Position = ProgressTable.Rows.Count
        Me.StepLabel.Text = CStr(e.Row("Description"))
        Me.Refresh()
    End Sub

    Private Sub xFrmProgress_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
        RemoveHandler ProgressTable.RowChanged, AddressOf ProgressTable_RowChanged
    End Sub
End Class
End Namespace

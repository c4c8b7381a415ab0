' STAND-IN: Mono's DataGridView raises neither RowValidated nor UserDeletingRow, and on ending the
' edit of the new row it moves the current cell into the next new row in the middle of another
' move; a click on a row header selects the row without making it current. Under Mono this grid
' does what the Windows one does for the events frmContasst handles; elsewhere it is the plain
' DataGridView.
Public Class DataGridViewWindows
    Inherits DataGridView

    Private ReadOnly bMono As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing
    Private iLivello As Integer

    Protected Overrides Function SetCurrentCellAddressCore(ByVal columnIndex As Integer, ByVal rowIndex As Integer, ByVal setAnchorCellAddress As Boolean, ByVal validateCurrentCell As Boolean, ByVal throughMouseClick As Boolean) As Boolean
        If Not bMono Then Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
        ' la mossa interna di EndEdit verso la nuova riga vuota non e' del Windows
        If iLivello > 0 AndAlso rowIndex = NewRowIndex Then Return True
        iLivello = iLivello + 1
        Try
            Dim cella As DataGridViewCell = CurrentCell
            ' una mossa verso nessuna cella e' la griglia che si svuota: non si valida nulla
            If cella IsNot Nothing AndAlso rowIndex >= 0 AndAlso rowIndex <> cella.RowIndex AndAlso cella.RowIndex < Rows.Count Then
                If Not EndEdit() Then Return False
                If cella.RowIndex <> NewRowIndex Then OnRowValidated(New DataGridViewCellEventArgs(cella.ColumnIndex, cella.RowIndex))
            End If
            Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
        Finally
            iLivello = iLivello - 1
        End Try
    End Function

    ' il clic sull'intestazione di riga rende corrente quella riga, come nel Windows; va fatto prima
    ' che il Mono selezioni la riga, perche' lasciando la nuova riga il Mono azzera la selezione
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        Dim hti As HitTestInfo = HitTest(e.X, e.Y)
        If bMono AndAlso hti.Type = DataGridViewHitTestType.RowHeader AndAlso CurrentCell IsNot Nothing AndAlso hti.RowIndex <> CurrentCell.RowIndex Then
            SetCurrentCellAddressCore(CurrentCell.ColumnIndex, hti.RowIndex, False, False, True)
        End If
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Function ProcessDataGridViewKey(ByVal e As KeyEventArgs) As Boolean
        If bMono AndAlso e.KeyCode = Keys.Delete AndAlso AllowUserToDeleteRows AndAlso Not IsCurrentCellInEditMode Then
            For Each row As DataGridViewRow In SelectedRows
                If Not row.IsNewRow Then
                    Dim args As New DataGridViewRowCancelEventArgs(row)
                    OnUserDeletingRow(args)
                    If args.Cancel Then Return True
                End If
            Next
        End If
        Return MyBase.ProcessDataGridViewKey(e)
    End Function
End Class

Public Class DataGridViewEx
    Inherits DataGridView

    ''' <summary>
    ''' Catches Enter while a cell is being edited.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        'Enter キーが押されたとき、タブキーと同じ動作にする
        If ((keyData And Keys.KeyCode) = Keys.Enter) Then
            Return ProcessTabKey(keyData)
        End If

        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Protected Overrides Function ProcessDataGridViewKey(ByVal e As KeyEventArgs) As Boolean
        'Enter キーが押されたとき、タブキーの動作を変える
        If e.KeyCode = Keys.Enter Then
            ' The modifiers are passed on, so Shift+Enter moves back, as in ProcessDialogKey.
            Return ProcessTabKey(e.KeyData)
        End If

        Return MyBase.ProcessDataGridViewKey(e)
    End Function
End Class

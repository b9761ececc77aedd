''' <summary>
''' Dialog asking for a table size; only OK stores the two counts, while Cancel leaves them
''' unchanged.
''' </summary>
Public Class Tableconfig
    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' Both spinner values are copied out before Close; the Cancel path skips this.
        NbRows = Nrows.Value
        NbCols = Ncols.Value
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class

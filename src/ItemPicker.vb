''' <summary>
''' Modal picker dialog that gives the list's selection as a one-based position through
''' SelectedItem. Its two buttons set DialogResult to OK or Cancel before closing the form, so the
''' caller can read the user's answer.
''' </summary>
Public Class ItemPicker
    Dim Choice As Integer
    Public Property SelectedItem() As Integer
        Get
            ' SelectedIndex is -1 when nothing is selected, so the getter then returns 0; a
            ' selected index of 2 returns 3.
            SelectedItem = ItemList.SelectedIndex + 1
        End Get
        Set(ByVal value As Integer)
            ItemList.SetSelected(value - 1, True) ' the same one-based position the getter returns
        End Set

    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub ItemPicker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Choice = -10
    End Sub

End Class

Public Class frmConfig

    Private Sub frmConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The list order is the meaning of the settings, as in frmMain's EncLst and BreakCode.
        cmbReadEncode.SelectedIndex = My.Settings.ReadEncode
        cmbWriteEncode.SelectedIndex = My.Settings.WriteEncode
        cmbBreakCode.SelectedIndex = My.Settings.BreakCode
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        My.Settings.ReadEncode = cmbReadEncode.SelectedIndex
        My.Settings.WriteEncode = cmbWriteEncode.SelectedIndex
        My.Settings.BreakCode = cmbBreakCode.SelectedIndex
    End Sub
End Class

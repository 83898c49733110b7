Public Class IRRemoSet

    Private Sub IRRemoSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Items 0-19 are COM1-COM20, the same indexes FileJoin maps. -1, no setting, selects none.
        ComboBox1.SelectedIndex = Form1.ComPort

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' dat(0) is written to IRREMO.dat by Form1 after OK, and ComPort serves the next connect.
        Form1.dat(0) = ComboBox1.SelectedIndex
        Form1.ComPort = ComboBox1.SelectedIndex
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

End Class

Public Class Dialog1

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' A field left empty, or not a number, passes -1, which SizeChg reads as "keep this dimension".
        Form1.SizeChg(SizeNum(SizeX.Text), SizeNum(SizeY.Text))
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Function SizeNum(ByVal SizeText As String) As Integer
        If IsNumeric(SizeText) Then
            Return CInt(SizeText)
        End If
        Return -1
    End Function

End Class

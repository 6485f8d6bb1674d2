''' <summary>
''' Button1 passes the text of TextBox1, TextBox2 and TextBox3, in that order, to
''' getPassWordFrom3Strings and shows the result in TextBox4. Button2 fills TextBox4 with the six
''' Test results, separated by single spaces.
''' </summary>
Public Class Form1

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TextBox4.Text = getPassWordFrom3Strings(TextBox1.Text, TextBox2.Text, TextBox3.Text)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextBox4.Text = Test1() & " " & Test2() & " " & Test3() & " " & Test4() & " " & Test5() & " " & Test6()
    End Sub

End Class

''' <summary>
''' Each test shows a new Form1, clicks a button with PerformClick, and compares TextBox4 with a
''' fixed string. The first test fixes the output for three known inputs. The second test expects
''' all six self-check results to read 0. Using disposes each form afterward.
''' </summary>
Public Class UnitTest1

    <Fact>
    Public Sub GenerateMakesPassword()
        Using form As New WindowsApplication1.Form1()
            form.Show()
            form.TextBox1.Text = "master"
            form.TextBox2.Text = "example.com"
            form.TextBox3.Text = "alice"
            form.Button1.PerformClick()
            Assert.Equal("kaK3oegmLCpawDUO87fV+", form.TextBox4.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TestShowsSelfChecksPassed()
        Using form As New WindowsApplication1.Form1()
            form.Show()
            form.Button2.PerformClick()
            Assert.Equal("0 0 0 0 0 0", form.TextBox4.Text)
        End Using
    End Sub

End Class

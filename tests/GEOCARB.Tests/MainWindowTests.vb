Imports System.IO

Public Class MainWindowTests

    <Fact>
    Sub StartLoadsTablesAndDrawsBothCharts()
        UI.Run(Sub()
                   Dim form = UI.MainWindow()
                   Assert.True(form.Visible)
                   Assert.DoesNotContain("ERROR", form.TextBox1.Text)
                   Assert.Equal("3", form.TextBox4.Text)
                   Assert.Equal("2", form.TextBox5.Text)
                   Assert.Equal("6", form.TextBox6.Text)
                   Using picture As New Bitmap(form.Chart1.Width, form.Chart1.Height)
                       form.Chart1.DrawToBitmap(picture, New Rectangle(0, 0, picture.Width, picture.Height))
                   End Using
                   Assert.True(form.Chart2.Visible)
                   form.Close()
               End Sub)
    End Sub

End Class

''' <summary>
''' Drives the main form's comment pages. Text typed into a page's boxes is kept in EditData_buf
''' when Button1 or Button2 turns the page. A comment that is not half-width is refused with a
''' message, and the page does not turn.
''' </summary>
Public Class EditTests

    <Fact>
    Public Sub CommentPagesKeepTheirTextAndWrapAround()
        Using app As New App()
            Dim f = app.Main
            app.Do(Sub() f.TextBox1.Text = "TV POWER")
            app.Click(f.Button1)
            ' Button1 from page 1 goes back to 81, so the pages wrap. CommentLabel1 shows the
            ' first comment number of a page of 20: 1, 21, and so on up to 81.
            Assert.Equal("81", app.Get(Function() f.CommentLabel1.Text))
            app.Do(Sub() f.TextBox20.Text = "LAST")
            app.Click(f.Button2)
            Assert.Equal("1", app.Get(Function() f.CommentLabel1.Text))
            app.Click(f.Button2)
            Assert.Equal("21", app.Get(Function() f.CommentLabel1.Text))
            Assert.Equal("TV POWER        ", app.Get(Function() FileTests.Ascii(f.EditData_buf, 64, 16)))
            ' Comment n sits at 64 + (n - 1) * 16, padded with spaces to 16 bytes. Comment 100 is
            ' typed on page 81 as TextBox20, so it lands at 64 + 99 * 16 = 1648.
            Assert.Equal("LAST            ", app.Get(Function() FileTests.Ascii(f.EditData_buf, 64 + 99 * 16, 16)))
        End Using
    End Sub

    <Fact>
    Public Sub CommentThatIsNotHalfWidthIsRefused()
        Using app As New App()
            Dim f = app.Main
            app.Do(Sub() f.TextBox3.Text = "テレビ")
            app.Click(f.Button2)
            Dim box = app.Message()
            Assert.Equal("パルスデータ コメント 入力は半角文字のみです。", App.Text(box))
            App.Answer(box, DialogResult.OK)
            ' The refused comment leaves the page at 1, because the turn did not happen.
            Assert.Equal("1", app.Get(Function() f.CommentLabel1.Text))
        End Using
    End Sub

End Class

Public Class frmNewTests

    Private Shared Function Find(Of T As Control)(form As frmNew, name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    <Fact>
    Public Sub StartShowsTheWindowWithItsButtonImages()
        Using form As New frmNew
            Assert.Equal("New Details", form.Text)
            Assert.NotNull(Find(Of Button)(form, "btnSave").Image)
            Assert.NotNull(Find(Of Button)(form, "btnExit").Image)
        End Using
    End Sub

End Class

''' <summary>The program's jobs, through frmMain as its start shows it, with the stand-ins of stubs/.</summary>
Public Class FormTests

    <Fact>
    Public Sub StartShowsBothStores()
        Using form As New frmMain
            form.Show()
            Assert.Equal("Go", form.btnGo.Text)
            Assert.True(form.wbrEbay.Visible AndAlso form.wbrAmazon.Visible)
            Assert.Equal("http://ebay.com/", form.wbrEbay.Url.ToString())
            Assert.NotNull(form.wbrEbay.Document.GetElementById("gh-ac"))
            Assert.Equal("http://amazon.com/", form.wbrAmazon.Url.ToString())
            Assert.NotNull(form.wbrAmazon.Document.GetElementById("twotabsearchtextbox"))
        End Using
    End Sub

    <Fact>
    Public Sub GoSearchesBothStoresForEachTerm()
        Using form As New frmMain
            form.Show()
            For Each term In {"lamp", "camera"}
                form.txtSearch.Text = term
                form.btnGo.PerformClick()
                Assert.Equal("http://ebay.com/sch/i.html?_nkw=" & term, form.wbrEbay.Url.ToString())
                Assert.Equal("http://amazon.com/s?field-keywords=" & term, form.wbrAmazon.Url.ToString())
                Assert.Equal(term, form.txtSearch.SelectedText)
            Next
        End Using
    End Sub
End Class

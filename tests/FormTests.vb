''' <summary>The program's jobs, through frmMain as its start shows it, with the stand-ins of stubs/.</summary>
Public Class FormTests

    ' Application.ProductVersion as frmMain reads it: with no entry assembly, it is the calling assembly's.
    Private Shared ReadOnly ProgramVersion As String = FileVersionInfo.GetVersionInfo(GetType(frmMain).Assembly.Location).ProductVersion

    ''' <summary>Runs one statement on the program's database; returns the first column of its first row.</summary>
    Private Shared Function Sql(text As String, ParamArray values As Object()) As Object
        ' Each call opens and disposes its own connection from the EbayZon connection string, so a
        ' test can run statements before, during and after the form is open.
        Using connection As New MySqlConnection(Configuration.ConfigurationManager.ConnectionStrings("EbayZon").ConnectionString),
              command As New MySqlCommand(text, connection)
            For i = 0 To values.Length - 1
                ' Values bind by position as @0, @1 and so on, so a statement names them by index:
                ' WHERE Id = @0 with id passed as values(0).
                command.Parameters.AddWithValue("@" & i, values(i))
            Next
            connection.Open()
            ' ExecuteScalar gives Nothing when the statement returns no row.
            Return command.ExecuteScalar()
        End Using
    End Function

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
            ' A store pane on a page without its search box is passed over.
            form.wbrEbay.Navigate("http://blog.example/")
            ' The eBay pane now holds the blog page, which has no gh-ac box, yet Go must still
            ' search Amazon.
            form.txtSearch.Text = "mouse"
            form.btnGo.PerformClick()
            Assert.Equal("http://amazon.com/s?field-keywords=mouse", form.wbrAmazon.Url.ToString())
        End Using
    End Sub

    <Fact>
    Public Sub StartIsLoggedWithDateTimeAndVersionText()
        Dim rows = Sql("SELECT COUNT(*) FROM tblEbayZonEng")
        ' Mtime is accepted as the minute read before or after Show, so a start that crosses a
        ' minute boundary still passes.
        Dim before = Format(Now, "HH:mm")
        Using form As New frmMain
            form.Show()
            Assert.Equal(rows + 1, Sql("SELECT COUNT(*) FROM tblEbayZonEng"))
            ' The largest Id is taken as the row this start just added.
            Dim id = Sql("SELECT MAX(Id) FROM tblEbayZonEng")
            Assert.Equal(Today, Sql("SELECT Mdate FROM tblEbayZonEng WHERE Id = @0", id))
            Assert.Contains(Sql("SELECT Mtime FROM tblEbayZonEng WHERE Id = @0", id), {before, Format(Now, "HH:mm")})
            Assert.Equal(form.btnShidrug.Text, Sql("SELECT Girsa FROM tblEbayZonEng WHERE Id = @0", id))
        End Using
    End Sub

    <Fact>
    Public Sub StartShowsTheFirstRecommendedPage()
        Dim url = Sql("SELECT Url FROM tblMumlatzEng LIMIT 1")
        Using form As New frmMain
            form.Show()
            Assert.True(form.wbrInternet.Visible)
            Assert.Equal(New Uri(url), form.wbrInternet.Url)
        End Using
    End Sub

    <Fact>
    Public Sub StartWithNoRecommendedPageShowsTheBlog()
        ' Swaps in an empty table of the same layout. Finally restores the original even if an
        ' assertion fails, so other tests keep their rows.
        Sql("RENAME TABLE tblMumlatzEng TO tblMumlatzEngKept")
        Try
            Sql("CREATE TABLE tblMumlatzEng LIKE tblMumlatzEngKept")
            Using form As New frmMain
                form.Show()
                Assert.Equal(New Uri("http://blog.example"), form.wbrInternet.Url)
            End Using
        Finally
            Sql("DROP TABLE IF EXISTS tblMumlatzEng")
            Sql("RENAME TABLE tblMumlatzEngKept TO tblMumlatzEng")
        End Try
    End Sub

    <Fact>
    Public Sub NewerVersionOnTheUpdateSiteIsOffered()
        Using form As New frmMain
            form.Show()
            Assert.True(form.btnShidrug.Enabled)
            Assert.Equal("For New Version - Click Here", form.btnShidrug.Text)
            Assert.Equal(ProgramVersion, form.lblCurrentVersion.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RunningVersionOnTheUpdateSiteIsShownDisabled()
        Dim file = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/SqlUpdateEng.txt")
        Dim shipped = IO.File.ReadAllText(file)
        IO.File.WriteAllText(file, ProgramVersion)
        Try
            Using form As New frmMain
                form.Show()
                Assert.False(form.btnShidrug.Enabled)
                Assert.Equal(ProgramVersion, form.btnShidrug.Text)
            End Using
        Finally
            IO.File.WriteAllText(file, shipped)
        End Try
    End Sub
End Class

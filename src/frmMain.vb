' Main form that shows Amazon and eBay in two embedded browsers, checks a remote version file,
' logs a usage row to MySQL and loads a URL from the database into a third browser. On load, the
' steps run in a fixed order. The version check sets btnShidrug.Text, which the usage row stores.
' ChiburSql then builds the connection that the two database steps share through conS and dsS. The
' Go button types the search text into both sites' search boxes and clicks their search buttons.
Imports MySql.Data.MySqlClient

Public Class frmMain
    ''' <summary>
    ''' ChiburSql replaces this connection, so it has to run before ShelachToSql and Mumlatz.
    ''' </summary>
    Dim conS As New MySqlConnection, strConn As String 'will be the SQL connection string
    ''' <summary>
    ''' Shared by both database steps; each one clears it before filling its own table.
    ''' </summary>
    Dim dsS As New DataSet 'to put the SQL Data in
    Dim daS As New MySqlDataAdapter 'Mysql version of DataAdapter,
    Dim sqlS As String
    Dim Ofd As New OpenFileDialog

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        LoadAmazon()
        LoadEbay()
        ' Must come before ShelachToSql, because the logged Girsa value is read from the button
        ' text set here.
        BdokNeedUpdate()
        ChiburSql()

        ShelachToSql()
        Mumlatz()
        ShowWebBrowsers()
        Cursor = Cursors.Default
    End Sub

    Private Sub ShowWebBrowsers()
        With Me
            .Label3.Visible = True
            .Label4.Visible = True
            .wbrAmazon.Visible = True
            .wbrEbay.Visible = True
            .btnShidrug.Visible = True
            .wbrInternet.Visible = True
            .btnGo.Text = "Go"
            .Label2.Visible = True
        End With
    End Sub

    Private Sub LoadAmazon()
        wbrAmazon.Navigate("http://amazon.com")
        ' Pumps messages until the page finishes loading, so the form's load waits for each site
        ' in turn.
        While (wbrAmazon.ReadyState <> WebBrowserReadyState.Complete)
            Application.DoEvents()
        End While
    End Sub

    Private Sub LoadEbay()
        wbrEbay.Navigate("http://ebay.com")
        While (wbrEbay.ReadyState <> WebBrowserReadyState.Complete)
            Application.DoEvents()
        End While
    End Sub
    Private Sub Mumlatz()
        Dim strUrl As String = ""
        Cursor = Cursors.WaitCursor
        Try
            conS.Open()
            sqlS = "SELECT * FROM tblMumlatzEng"
            dsS.Clear()
            ' The URL comes from column index 1 of the first row. An empty table makes Rows(0)
            ' throw, which, like any other error, falls back to the fixed blog URL.
            Using Da As New MySqlDataAdapter(sqlS, conS)
                Da.Fill(dsS, "Atar")
                strUrl = dsS.Tables("Atar").Rows(0)(1)
            End Using
        Catch ex As Exception
            strUrl = "http://blog.example"

        End Try

        ' Runs after the Try block whether or not the query succeeded.
        conS.Close()
        wbrInternet.Navigate(strUrl)
        Cursor = Cursors.Default
    End Sub

    Private Sub ShelachToSql()
        Cursor = Cursors.WaitCursor
        Try
            conS.Open()
            dsS.Clear()
            sqlS = "SELECT * FROM tblEbayZonEng"
            ' The command builder derives an INSERT from this SELECT, so Update writes only the
            ' new row. For example, a run at 2:05 PM stores Mtime "14:05".
            daS = New MySqlDataAdapter(sqlS, conS)
            daS.Fill(dsS, "HosefEntry")
            Dim cb As New MySqlCommandBuilder(daS)
            Dim drS As DataRow = dsS.Tables("HosefEntry").NewRow
            drS.Item("Mdate") = Today.Date()
            drS.Item("Mtime") = Format(Now, "HH:mm")
            drS.Item("Girsa") = btnShidrug.Text
            dsS.Tables("HosefEntry").Rows.Add(drS)
            daS.Update(dsS, "HosefEntry")

        Catch ex As Exception

        End Try
        ' Any exception in the insert is discarded, and the connection is still closed.
        conS.Close()
        Cursor = Cursors.Default
    End Sub
    Private Sub ChiburSql()
        Try
            ' Reads the "EbayZon" entry from the application config; if this fails, conS stays the
            ' earlier connection.
            strConn = Configuration.ConfigurationManager.ConnectionStrings("EbayZon").ConnectionString 'charset needed for unicode
            conS = New MySqlConnection(strConn)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub BdokNeedUpdate()
        ' Any failure leaves siteVersion empty, so the button text falls back to the current
        ' version and the button stays disabled.
        On Error Resume Next
        Dim myReader As System.IO.StreamReader
        Dim siteVersion As String

        ' The whole response body is taken as the published version string.
        Dim myRequest As Net.HttpWebRequest = Net.HttpWebRequest.Create(Configuration.ConfigurationManager.AppSettings("UpdateUrl"))
        Dim myResponse As System.Net.HttpWebResponse = CType(myRequest.GetResponse, System.Net.HttpWebResponse)
        myReader = New System.IO.StreamReader(myResponse.GetResponseStream)
        siteVersion = myReader.ReadToEnd()
        myReader.Close()
        myResponse.Close()

        lblCurrentVersion.Text = Application.ProductVersion
        btnShidrug.Text = siteVersion
        If btnShidrug.Text = "" Then btnShidrug.Text = lblCurrentVersion.Text

        If btnShidrug.Text = lblCurrentVersion.Text Then
            btnShidrug.Enabled = False
        Else
            btnShidrug.Enabled = True
            btnShidrug.Text = "For New Version - Click Here"
        End If

    End Sub

    Private Sub lblCalranix_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblCalranix.LinkClicked
        System.Diagnostics.Process.Start("https://blog.example/2015/08/25/ebayzon-free-software-for-dropshippers/")
    End Sub

    Private Sub btnShidrug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShidrug.Click
        System.Diagnostics.Process.Start("https://blog.example/2015/08/25/ebayzon-free-software-for-dropshippers/")
    End Sub

    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        ' These element ids are each site's search box; ?. skips a box the page does not have.
        wbrEbay.Document.GetElementById("gh-ac")?.SetAttribute("value", txtSearch.Text)
        wbrAmazon.Document.GetElementById("twotabsearchtextbox")?.SetAttribute("value", txtSearch.Text)

        wbrEbay.Document.GetElementById("gh-btn")?.InvokeMember("click")
        ' Amazon's submit control is found by its value "Go", and every matching input is clicked.
        Dim coll As HtmlElementCollection = wbrAmazon.Document.GetElementsByTagName("Input")
        For Each elem As HtmlElement In coll
            If (elem.GetAttribute("value").Equals("Go")) Then
                elem.InvokeMember("click")
            End If
        Next
        ' Moving focus away and back raises GotFocus, which selects the old query for overtyping.
        btnGo.Focus()
        txtSearch.Focus()
    End Sub

    Private Sub txtSearch_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.GotFocus
        txtSearch.SelectAll()
    End Sub

    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter reuses the Go button's handler.
            btnGo_Click(sender, e)
        End If
    End Sub
End Class

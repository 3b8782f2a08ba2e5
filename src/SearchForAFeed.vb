''' <summary>
''' Searches an online podcast directory by keywords and lists each feed's title and address, ten
''' results per page. The search, next and previous buttons each set StartSearch, clear the list and
''' load a results page in the hidden browser. When loading ends, DocumentCompleted copies the page
''' text into rtbToText, and its TextChanged handler reads the result count, sets the paging buttons
''' and label, and fills the rows. The Return functions read the row at SelectedIndex, which is kept
''' up to date from the list's selection, and give an empty string when nothing is selected.
''' </summary>
Public Class SearchForAFeed
    ''' <summary>
    ''' Zero-based offset of the first result on the current page, sent as the start parameter and
    ''' moved in steps of 10.
    ''' </summary>
    Public StartSearch As Integer = 0
    Public ResultsNum As Integer = -1
    ''' <summary>
    ''' Rows on the current page, used as the upper bound in the results label.
    ''' </summary>
    Public NumAtTime As Integer = 10
    Public SelectedIndex As Integer

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        StartSearch = 0
        pnlLoading.Visible = True
        lstView.Items.Clear()
        ' The keywords are escaped so spaces or ampersands stay inside the query. The sort value
        ' is looked up by combo index, so the combo's items must follow the order of SortRels.
        webView.Navigate("http://www.podcastsearchservice.com/index.php?keywords=" & Uri.EscapeDataString(txtSearch.Text) & "&sort=" & SortRels(cboSortOrder.SelectedIndex) & "&format=rssopml&start=" & StartSearch)
        ' The list was cleared just above, so this takes the else branch and disables Add.
        If lstView.SelectedItems.Count > 0 Then
            btnAdd.Enabled = True
            SelectedIndex = lstView.SelectedItems(0).Index
        Else
            btnAdd.Enabled = False
        End If
    End Sub

    Private Sub txtSearch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Return Then
            Button1.PerformClick()
        End If
    End Sub

    Private Sub webView_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles webView.DocumentCompleted
        ' The browser only fetches the page; setting this text raises rtbToText_TextChanged, which
        ' parses the results. The same text again raises nothing, so the box is emptied first.
        rtbToText.Text = ""
        rtbToText.Text = webView.Document.Body.InnerText
    End Sub

    Private Sub rtbToText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbToText.TextChanged
        Label2.Text = ""
        Dim CurStart As Integer = -1
        ' On empty text CurStart stays -1, so no count is read and ResultsNum ends as 0.
        If rtbToText.TextLength > 0 Then CurStart = rtbToText.Find("of about", 1, RichTextBoxFinds.None)
        Dim CurEnd As Integer = -1
        If CurStart > -1 Then CurEnd = rtbToText.Find(" ", CurStart + 9, RichTextBoxFinds.None)
        ' Reads the count after "of about" plus its space, up to the next space: for "of about 57
        ' results", CurStart + 9 is the "5" and the substring is "57". A page without the count,
        ' such as an empty or error page, has no results.
        ResultsNum = 0
        ' The substring is converted to Integer implicitly.
        If CurEnd > -1 Then ResultsNum = rtbToText.Text.Substring(CurStart + 9, CurEnd - (CurStart + 9))
        ' Ten or fewer results fit on one page, so both paging buttons are turned off.
        If ResultsNum <= 10 Then
            NumAtTime = ResultsNum
            btnLast.Enabled = False
            btnNext.Enabled = False
        Else
            ' The last page holds what is left: of 14 results, the page from 10 shows 4.
            NumAtTime = Math.Min(10, ResultsNum - StartSearch)
            btnLast.Enabled = True
            ' With 14 results, start 0 gives 10 < 14 and Next stays on, while start 10 gives 20 <
            ' 14 and Next turns off.
            btnNext.Enabled = StartSearch + 10 < ResultsNum
        End If
        If ResultsNum = 0 Then
            Label2.Text = "Results 0 - 0 of 0"
        Else
            ' At start 10 with 4 rows out of 14 this reads "Results 11 - 14 of 14".
            Label2.Text = "Results " & (StartSearch + 1).ToString & " - " & StartSearch + NumAtTime & " of " & ResultsNum
        End If

        Dim i As Integer = 0
        Dim CurURl As String = ""
        For i = 1 To rtbToText.Lines.Length - 2
            If rtbToText.Lines(i).StartsWith("Podcast feed = ") Then
                ' "Podcast feed = " is 15 characters, so cutting at 14 keeps a leading space.
                ' ReturnPodCastURL removes that space.
                CurURl = rtbToText.Lines(i).Substring(14, rtbToText.Lines(i).Length - 14)
                ' The title is the first line with more than five characters, tried 3 lines above
                ' the feed line, then 2, then 5.
                If rtbToText.Lines(i - 3).Length > 5 Then
                    lstView.Items.Add(rtbToText.Lines(i - 3))
                ElseIf rtbToText.Lines(i - 2).Length > 5 Then
                    lstView.Items.Add(rtbToText.Lines(i - 2))
                ElseIf rtbToText.Lines(i - 5).Length > 5 Then
                    lstView.Items.Add(rtbToText.Lines(i - 5))
                Else
                    ' A feed without a title line gets no row.
                    Continue For
                End If
                ' Drops the last 16 characters, the note after the title, from a title line long
                ' enough to hold them.
                If lstView.Items(lstView.Items.Count - 1).Text.Length >= 16 Then lstView.Items(lstView.Items.Count - 1).Text = lstView.Items(lstView.Items.Count - 1).Text.Substring(0, lstView.Items(lstView.Items.Count - 1).Text.Length - 16)
                ' The address goes in the second column, which ReturnPodCastURL reads as
                ' SubItems(1).
                lstView.Items(lstView.Items.Count - 1).SubItems.Add(CurURl)
            End If
        Next
        ' This turns Previous off on the first page even when the count check above turned it on.
        If StartSearch <= 0 Then
            btnLast.Enabled = False
        End If

        pnlLoading.Visible = False
    End Sub
    Dim SortRels() As String = {"rel", "subs", "rating", "votes", "alpha", "hits", "new"}

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        StartSearch = StartSearch + 10
        pnlLoading.Visible = True
        lstView.Items.Clear()
        webView.Navigate("http://www.podcastsearchservice.com/index.php?keywords=" & Uri.EscapeDataString(txtSearch.Text) & "&sort=" & SortRels(cboSortOrder.SelectedIndex) & "&format=rssopml&start=" & StartSearch)
    End Sub

    Private Sub btnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLast.Click
        ' The check keeps the offset from going below zero.
        If StartSearch > 0 Then
            StartSearch = StartSearch - 10
            pnlLoading.Visible = True
            lstView.Items.Clear()
            webView.Navigate("http://www.podcastsearchservice.com/index.php?keywords=" & Uri.EscapeDataString(txtSearch.Text) & "&sort=" & SortRels(cboSortOrder.SelectedIndex) & "&format=rssopml&start=" & StartSearch)
        End If
    End Sub

    Function ReturnPodCastName() As String
        If lstView.SelectedItems.Count > 0 Then
            ' The row comes from the stored SelectedIndex, which is set when the selection
            ' changes.
            Return lstView.Items(SelectedIndex).Text
        Else
            Return ""
        End If
    End Function

    Function ReturnPodCastURL() As String
        If lstView.SelectedItems.Count > 0 Then
            Dim FeedURL As String = lstView.Items(SelectedIndex).SubItems(1).Text
            ' One trailing slash and the leading space left by parsing are each removed once.
            If FeedURL.EndsWith("/") Then FeedURL = FeedURL.Remove(FeedURL.Length - 1)
            If FeedURL.StartsWith(" ") Then FeedURL = FeedURL.Remove(0, 1)
            Return FeedURL
        Else
            Return ""
        End If
    End Function

    Private Sub lstView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstView.SelectedIndexChanged
        If lstView.SelectedItems.Count > 0 Then
            btnAdd.Enabled = True
            SelectedIndex = lstView.SelectedItems(0).Index
        Else
            btnAdd.Enabled = False
        End If
    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
        Dim Pro As New Process
        ' Setting a web address as the file name opens it in the default browser.
        Pro.StartInfo.FileName = "http://www.podcastsearchservice.com"
        Pro.Start()
    End Sub

    Private Sub SearchForAFeed_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Choosing the first sort gives the SortRels lookup a valid index before the first search.
        cboSortOrder.SelectedIndex = 0
    End Sub
End Class

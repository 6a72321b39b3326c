' Stand-in for System.Windows.Forms.WebBrowser: Mono's control has no engine here and never completes
' a navigation. This one fetches the page (WebClient: http and file addresses) without blocking the
' form, parses it with HtmlAgilityPack and raises DocumentCompleted; it shows the address and the
' page's text, and renders nothing. A page that can't be fetched completes with an empty document.
Namespace Global.System.Windows.Forms

    Public Class WebBrowser
        Inherits Label

        Private client As Net.WebClient
        Private address As String
        Public Event DocumentCompleted As WebBrowserDocumentCompletedEventHandler
        Public Property Document As New PageDocument("")

        Public ReadOnly Property IsBusy As Boolean
            Get
                Return client IsNot Nothing
            End Get
        End Property

        Public Sub Navigate(urlString As String)
            If client IsNot Nothing Then client.CancelAsync()
            address = urlString
            Text = urlString
            client = New Net.WebClient With {.Encoding = System.Text.Encoding.UTF8}
            AddHandler client.DownloadStringCompleted, AddressOf Fetched
            client.DownloadStringAsync(New Uri(urlString))
        End Sub

        Private Sub Fetched(sender As Object, e As Net.DownloadStringCompletedEventArgs)
            If sender IsNot client Then Return
            client = Nothing
            Document = New PageDocument(If(e.Error Is Nothing AndAlso Not e.Cancelled, e.Result, ""))
            Text = address & vbCrLf & Document.Text
            RaiseEvent DocumentCompleted(Me, New WebBrowserDocumentCompletedEventArgs(New Uri(address)))
        End Sub

        Public Class PageDocument
            Private ReadOnly page As New HtmlAgilityPack.HtmlDocument

            Friend Sub New(html As String)
                page.LoadHtml(html)
            End Sub

            Friend ReadOnly Property Text As String
                Get
                    Return HtmlAgilityPack.HtmlEntity.DeEntitize(page.DocumentNode.InnerText).Trim()
                End Get
            End Property

            Public Function GetElementsByTagName(tagName As String) As List(Of PageElement)
                Return page.DocumentNode.Descendants(tagName.ToLowerInvariant()).Select(Function(node) New PageElement(node)).ToList()
            End Function
        End Class

        Public Class PageElement
            Private ReadOnly node As HtmlAgilityPack.HtmlNode

            Friend Sub New(node As HtmlAgilityPack.HtmlNode)
                Me.node = node
            End Sub

            ' The element's text, without its tags.
            Public ReadOnly Property OuterText As String
                Get
                    Return HtmlAgilityPack.HtmlEntity.DeEntitize(node.InnerText)
                End Get
            End Property
        End Class
    End Class

End Namespace

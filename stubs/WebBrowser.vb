' Stand-in for the Internet Explorer engine behind WebBrowser and for the maker's contact page,
' which can't be had here: Navigate completes at once with a page that holds every element asked
' for by id, and submitting its form writes the summary that would be sent on standard output.
Namespace Global.System.Windows.Forms

    Public Class WebBrowser
        Inherits Control

        Public Property AllowNavigation As Boolean
        Public Property ScriptErrorsSuppressed As Boolean
        Public ReadOnly Property ReadyState As WebBrowserReadyState = WebBrowserReadyState.Uninitialized
        Public ReadOnly Property Document As HtmlDocument

        Public Sub Navigate(urlString As String)
            _Document = New HtmlDocument(urlString)
            _ReadyState = WebBrowserReadyState.Complete
        End Sub
    End Class

    Public Class HtmlDocument
        Private ReadOnly Url As String
        Private ReadOnly Elements As New List(Of HtmlElement)
        Public ReadOnly Property Forms As New List(Of HtmlElement)

        Friend Sub New(url As String)
            Me.Url = url
            Forms.Add(New HtmlElement("", Me))
        End Sub

        Public Function GetElementById(id As String) As HtmlElement
            Dim element As HtmlElement = Elements.Find(Function(candidate) candidate.Id = id)
            If element Is Nothing Then
                element = New HtmlElement(id, Me)
                Elements.Add(element)
            End If
            Return element
        End Function

        Friend Sub Submit()
            Console.WriteLine(Url)
            For Each element As HtmlElement In Elements
                Console.WriteLine(element.Id & "=" & element.Value)
            Next
        End Sub
    End Class

    Public Class HtmlElement
        Friend ReadOnly Id As String
        Friend Value As String
        Private ReadOnly Document As HtmlDocument

        Friend Sub New(id As String, document As HtmlDocument)
            Me.Id = id
            Me.Document = document
        End Sub

        Public Sub SetAttribute(attributeName As String, value As String)
            If attributeName = "value" Then Me.Value = value
        End Sub

        Public Function InvokeMember(methodName As String) As Object
            If methodName = "submit" Then Document.Submit()
            Return Nothing
        End Function
    End Class

End Namespace

' Stand-in for the Internet Explorer engine behind System.Windows.Forms.WebBrowser, which Mono
' lacks (its ReadyState never reaches Complete). Compiled into 004 so that these classes win over
' the framework's: a local file or DocumentText loads at once (ReadyState Complete, DocumentText
' holding the file's HTML, DocumentCompleted raised); a web address can't be reached from here, so
' it completes with an empty document. There is no HTML engine: the document's element lookups
' find nothing, and nothing is drawn.
Imports System.ComponentModel
Imports System.IO

Namespace Global.System.Windows.Forms

    Public Class WebBrowser
        Inherits Control

        Private strDocumentText As String = ""
        Private objDocument As HtmlDocument
        Private enmReadyState As WebBrowserReadyState = WebBrowserReadyState.Uninitialized
        Private objUrl As Uri

        Public Event DocumentCompleted As WebBrowserDocumentCompletedEventHandler
        Public Event NewWindow As CancelEventHandler

        Public Property ScriptErrorsSuppressed As Boolean

        Public ReadOnly Property ReadyState As WebBrowserReadyState
            Get
                Return enmReadyState
            End Get
        End Property

        ''' <summary>Loading is done before Navigate returns, so the browser is never busy.</summary>
        Public ReadOnly Property IsBusy As Boolean
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property Url As Uri
            Get
                Return objUrl
            End Get
        End Property

        Public ReadOnly Property Document As HtmlDocument
            Get
                Return objDocument
            End Get
        End Property

        Public Property DocumentText As String
            Get
                Return strDocumentText
            End Get
            Set(ByVal value As String)
                Load(New Uri("about:blank"), If(value, ""))
            End Set
        End Property

        ''' <summary>A local path or file: address loads the file; any other address completes empty.</summary>
        Public Sub Navigate(ByVal urlString As String)
            Dim objTarget As Uri = Nothing
            If Not Uri.TryCreate(urlString, UriKind.Absolute, objTarget) Then
                objTarget = New Uri(Path.GetFullPath(urlString))
            End If
            If objTarget.IsFile AndAlso File.Exists(objTarget.LocalPath) Then
                Load(objTarget, File.ReadAllText(objTarget.LocalPath))
            ElseIf objTarget.IsFile AndAlso File.Exists(urlString) Then
                Load(objTarget, File.ReadAllText(urlString))
            Else
                Load(objTarget, "")
            End If
        End Sub

        Public Sub [Stop]()
        End Sub

        Private Sub Load(ByVal objTarget As Uri, ByVal strHtml As String)
            enmReadyState = WebBrowserReadyState.Loading
            objUrl = objTarget
            strDocumentText = strHtml
            objDocument = New HtmlDocument()
            enmReadyState = WebBrowserReadyState.Complete
            RaiseEvent DocumentCompleted(Me, New WebBrowserDocumentCompletedEventArgs(objTarget))
        End Sub

    End Class

    Public NotInheritable Class HtmlDocument

        Private ReadOnly colNone As New HtmlElementCollection()

        Friend Sub New()
        End Sub

        Public Function GetElementById(ByVal id As String) As HtmlElement
            Return Nothing
        End Function

        Public Function GetElementsByTagName(ByVal tagName As String) As HtmlElementCollection
            Return colNone
        End Function

        Public ReadOnly Property Forms As HtmlElementCollection
            Get
                Return colNone
            End Get
        End Property

    End Class

    Public NotInheritable Class HtmlElementCollection
        Implements IEnumerable

        Private ReadOnly lstElements As New List(Of HtmlElement)

        Friend Sub New()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return lstElements.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As HtmlElement
            Get
                Return lstElements(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal elementId As String) As HtmlElement
            Get
                Return lstElements.Find(Function(el) el.GetAttribute("id") = elementId OrElse el.GetAttribute("name") = elementId)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return lstElements.GetEnumerator()
        End Function

    End Class

    ''' <summary>An element of a document; the stand-in's documents hold none, so only the members
    ''' 004 names are here.</summary>
    Public NotInheritable Class HtmlElement

        Private ReadOnly dicAttributes As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New()
        End Sub

        Public Property InnerHtml As String
        Public Property InnerText As String
        Public ReadOnly Property OuterHtml As String
            Get
                Return InnerHtml
            End Get
        End Property
        Public Property Style As String
        Public ReadOnly Property Children As New HtmlElementCollection()
        Public ReadOnly Property DomElement As Object
            Get
                Return Me
            End Get
        End Property

        Public Function GetElementsByTagName(ByVal tagName As String) As HtmlElementCollection
            Return New HtmlElementCollection()
        End Function

        Public Function GetAttribute(ByVal attributeName As String) As String
            Dim strValue As String = Nothing
            Return If(dicAttributes.TryGetValue(attributeName, strValue), strValue, "")
        End Function

        Public Sub SetAttribute(ByVal attributeName As String, ByVal value As String)
            dicAttributes(attributeName) = value
        End Sub

        Public Function InvokeMember(ByVal methodName As String) As Object
            Return Nothing
        End Function

        Public Sub [RaiseEvent](ByVal eventName As String)
        End Sub

    End Class

End Namespace

' Stand-in for a browser engine, which this machine lacks: Mono's WebBrowser loads it as the
' assembly mono-webkit when MONO_BROWSER_ENGINE=webkit. It draws nothing and runs no script.
' It fetches an http address (through http_proxy): an HTML answer becomes the document, any
' other answer is a download saved in the current folder. Every other member is inert.
Namespace Mono.WebKit

    ' Mono's WebBrowser creates this class by name; what it gets is an Engine, below.
    <EngineProxy()>
    Public Class WebBrowser
        Inherits ContextBoundObject
    End Class

    Public Class EngineProxyAttribute
        Inherits ProxyAttribute

        Public Overrides Function CreateInstance(ByVal serverType As Type) As MarshalByRefObject
            Return New Engine().GetTransparentProxy()
        End Function
    End Class

    ' Visual Basic can't implement IWebBrowser, whose CreateNewWindow event has a delegate that
    ' returns a value, so the engine and its document are remoting proxies that stand for the
    ' Mono.WebBrowser interfaces. Inert: a property keeps what is set, any other member does
    ' nothing and returns Nothing, 0 or False.
    Public Class Inert
        Inherits RealProxy
        Implements IRemotingTypeInfo

        Friend Values As New Dictionary(Of String, Object)

        Public Sub New()
            MyBase.New(GetType(Global.Mono.WebBrowser.IWebBrowser))
        End Sub

        Public Property TypeName As String Implements IRemotingTypeInfo.TypeName

        Public Function CanCastTo(ByVal type As Type, ByVal o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
            Return True
        End Function

        Public Overrides Function Invoke(ByVal message As IMessage) As IMessage
            If TypeOf message Is IConstructionCallMessage Then Return Services.EnterpriseServicesHelper.CreateConstructionReturnMessage(message, GetTransparentProxy())
            Dim c As IMethodCallMessage = message
            Dim result As Object = Answer(c.MethodName, c.Args)
            Dim type As Type = CType(c.MethodBase, MethodInfo).ReturnType
            If result Is Nothing AndAlso type.IsValueType AndAlso type IsNot GetType(Void) Then result = Activator.CreateInstance(type)
            Return New ReturnMessage(result, Nothing, 0, Nothing, c)
        End Function

        Protected Overridable Function Answer(ByVal name As String, ByVal args As Object()) As Object
            If name.StartsWith("set_") Then Values(name.Substring(4)) = args(0)
            If name.StartsWith("get_") AndAlso Values.ContainsKey(name.Substring(4)) Then Return Values(name.Substring(4))
            Return Nothing
        End Function
    End Class

    ' The engine: its Navigation is itself, its Document the page last shown, which is its own
    ' DocumentElement: Url is its address and OuterHTML its text.
    Public Class Engine
        Inherits Inert

        Protected Overrides Function Answer(ByVal name As String, ByVal args As Object()) As Object
            Select Case name & args.Length
                Case "Load3" : Return True
                Case "get_Navigation0" : Return GetTransparentProxy()
                Case "Go1" : If TypeOf args(0) Is String Then Go(args(0))
                Case "Render1" : Show(Nothing, If(TypeOf args(0) Is String, args(0), Text.Encoding.UTF8.GetString(args(0))))
                Case "Render3" : Show(args(1), args(0))
            End Select
            Return MyBase.Answer(name, args)
        End Function

        Private Sub Show(ByVal url As String, ByVal html As String)
            Dim page As New Inert
            page.Values("Url") = url
            page.Values("OuterHTML") = html
            page.Values("DocumentElement") = page.GetTransparentProxy()
            Values("Document") = page.GetTransparentProxy()
        End Sub

        Private Sub Go(ByVal url As String)
            If Not url.StartsWith("http:") Then Return
            Dim client As New WebClient
            Try
                Dim data As Byte() = client.DownloadData(url)
                If ("" & client.ResponseHeaders("Content-Type")).StartsWith("text/html") Then
                    Show(url, Text.Encoding.UTF8.GetString(data))
                    Return
                End If
                Dim name As String = client.ResponseHeaders("Content-Disposition")
                name = If(name Is Nothing, Path.GetFileName(New Uri(url).AbsolutePath), New Mime.ContentDisposition(name).FileName)
                File.WriteAllBytes(name, data)
                Show(url, "")
            Catch ex As Exception
                Show(url, "<html><body>" & url & " could not be loaded: " & ex.Message & "</body></html>")
            End Try
        End Sub
    End Class

End Namespace

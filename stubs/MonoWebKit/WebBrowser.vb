' A plain stand-in for the browser engine that Mono's WebBrowser loads when MONO_BROWSER_ENGINE=webkit
' (assembly mono-webkit, found through MONO_PATH). AngleSharp and AngleSharp.Js do the real work: they load
' pages through the http_proxy setting, run the pages' scripts and submit their forms. Only the members that
' Mono's WinForms calls on the program's paths are answered, by name, through Node.
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Activation
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Proxies
Imports System.Runtime.Remoting.Services
Imports AngleSharp
Imports AngleSharp.Dom
Imports AngleSharp.Html.Dom
Imports AngleSharp.Js
Imports Mono.WebBrowser

Namespace Mono.WebKit
    ' Mono creates this type by name and casts it to IWebBrowser: Engine hands back a Node in its place.
    <Engine()>
    Public Class WebBrowser
        Inherits ContextBoundObject
    End Class

    Public Class EngineAttribute
        Inherits ProxyAttribute

        Public Overrides Function CreateInstance(ByVal serverType As Type) As MarshalByRefObject
            Return New Node(BrowsingContext.[New](Configuration.Default.WithDefaultLoader().WithJs()), Nothing).GetTransparentProxy()
        End Function
    End Class

    ' Answers for the browser (Target is the browsing context), a document, an element, a list of elements or a
    ' chosen file; an element's Owner is its document with Clicked set, so that InvokeMember reaches the element.
    Public Class Node
        Inherits RealProxy
        Implements IRemotingTypeInfo
        Private ReadOnly Handlers As New Dictionary(Of String, [Delegate])
        Private ReadOnly Target As Object, Clicked As IElement

        Sub New(ByVal target As Object, ByVal clicked As IElement)
            MyBase.New(GetType(IWebBrowser))
            Me.Target = target
            Me.Clicked = clicked
        End Sub

        Public Property TypeName As String Implements IRemotingTypeInfo.TypeName

        Public Function CanCastTo(ByVal fromType As Type, ByVal o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
            Return True
        End Function

        Private Shared Function Wrap(ByVal target As Object, Optional ByVal clicked As IElement = Nothing) As Object
            Return If(target Is Nothing, Nothing, New Node(target, clicked).GetTransparentProxy())
        End Function

        Public Overrides Function Invoke(ByVal msg As IMessage) As IMessage
            If TypeOf msg Is IConstructionCallMessage Then Return EnterpriseServicesHelper.CreateConstructionReturnMessage(msg, GetTransparentProxy())
            Dim m As IMethodCallMessage = msg, a As Object() = m.Args, r As Object = Nothing
            Select Case m.MethodName
                Case "Load" : r = True
                Case "get_Navigation" : r = GetTransparentProxy()
                Case "Go" : Go(a(0))
                Case "Reload" : Loaded(CType(Target, IBrowsingContext).Active?.Url)
                Case "get_Document" : r = Wrap(CType(Target, IBrowsingContext).Active)
                Case "GetElementById" : r = Wrap(CType(Target, IDocument).GetElementById(a(0)))
                Case "get_DocumentElement" : r = Wrap(CType(Target, IDocument).DocumentElement)
                Case "get_All" : r = Wrap(CType(Target, IElement).QuerySelectorAll("*"))
                Case "GetEnumerator" : r = CType(Target, IEnumerable(Of IElement)).Select(Function(e) Wrap(e)).GetEnumerator()
                Case "GetAttribute" : r = If(CType(Target, IElement).GetAttribute(a(0)), "")
                Case "get_Owner" : r = Wrap(CType(Target, IElement).Owner, Target)
                Case "InvokeScript" : If Clicked IsNot Nothing AndAlso a(0) = "eval ('click()');" Then Click(Clicked)
                Case "get_Name" : r = System.IO.Path.GetFileName(Target)
                Case "get_Body" : r = System.IO.File.OpenRead(Target)
                Case "get_Type" : r = "application/octet-stream"
                Case "add_LoadStarted", "add_LoadFinished" : Handlers(m.MethodName.Substring(4)) = a(0)
            End Select
            Dim t As Type = CType(m.MethodBase, Reflection.MethodInfo).ReturnType
            If r Is Nothing AndAlso t.IsValueType AndAlso t IsNot GetType(Void) Then r = Activator.CreateInstance(t)
            Return New ReturnMessage(r, Nothing, 0, Nothing, m)
        End Function

        ' Loads a page, or runs a javascript: address on the page that is open and waits for what it loads.
        Private Sub Go(ByVal url As String)
            Dim context As IBrowsingContext = Target, old As IDocument = context.Active
            If url.StartsWith("javascript:") Then
                Task.Run(Sub() old.ExecuteScript(url.Substring(11))).Wait()
                For i As Integer = 1 To 200
                    If context.Active IsNot old AndAlso context.Active.ReadyState = DocumentReadyState.Complete Then Exit For
                    Threading.Thread.Sleep(50)
                Next
            Else
                Task.Run(Function() context.OpenAsync(url)).Wait()
            End If
            Loaded(url)
        End Sub

        ' Tells Mono that the page is loaded; after a Reload the page that is open stays as it is, chosen file and all.
        Private Sub Loaded(ByVal url As String)
            Handlers("LoadStarted").DynamicInvoke(GetTransparentProxy(), New LoadStartedEventArgs(url, ""))
            Handlers("LoadFinished").DynamicInvoke(GetTransparentProxy(), New LoadFinishedEventArgs(url))
        End Sub

        ' As a browser does: a file input opens a file dialog and takes the chosen file.
        Private Shared Sub Click(ByVal element As IElement)
            Dim input As IHtmlInputElement = TryCast(element, IHtmlInputElement)
            If input Is Nothing OrElse input.Type <> "file" Then Return
            Using dialog As New Windows.Forms.OpenFileDialog
                If dialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Return
                input.Files.Clear()
                input.Files.Add(Wrap(dialog.FileName))
            End Using
        End Sub
    End Class
End Namespace

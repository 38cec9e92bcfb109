' A plain stand-in for the browser engine that Mono's WebBrowser control hosts; Debian has none.
' With MONO_BROWSER_ENGINE=webkit, Mono.WebBrowser.Manager loads this assembly (mono-webkit),
' creates WebBrowser below and casts it to IWebBrowser. It renders nothing: Load and Initialized
' answer True, Navigation.Go(url) raises LoadFinished, so that the control's Document becomes
' available, and Document.InvokeScript(script) writes the script it is given to standard output
' and returns Nothing. Every other member does nothing.
'
' Visual Basic cannot declare an event whose delegate returns a value, as
' IWebBrowser.CreateNewWindow does, so no class here can implement IWebBrowser. Creating a
' WebBrowser hands out instead the transparent proxy of an Engine, which answers every call of
' IWebBrowser, INavigation and IDocument in Invoke.

<Engine>
Public Class WebBrowser
    Inherits ContextBoundObject
End Class

<AttributeUsage(AttributeTargets.Class)>
Friend Class EngineAttribute
    Inherits ProxyAttribute

    Public Overrides Function CreateInstance(serverType As Type) As MarshalByRefObject
        Return CType(New Engine(serverType).GetTransparentProxy(), MarshalByRefObject)
    End Function
End Class

Friend Class Engine
    Inherits RealProxy
    Implements IRemotingTypeInfo

    ' The control's handlers of LoadFinished, the one event raised here.
    Private loadFinished As [Delegate]

    Public Sub New(serverType As Type)
        MyBase.New(serverType)
    End Sub

    Public Property TypeName As String Implements IRemotingTypeInfo.TypeName

    ' The one proxy serves as the browser, its Navigation and its Document.
    Public Function CanCastTo(fromType As Type, o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
        Return True
    End Function

    Public Overrides Function Invoke(msg As IMessage) As IMessage
        If TypeOf msg Is IConstructionCallMessage Then
            Return EnterpriseServicesHelper.CreateConstructionReturnMessage(CType(msg, IConstructionCallMessage), CType(GetTransparentProxy(), MarshalByRefObject))
        End If

        Dim methodCall = CType(msg, IMethodCallMessage)
        Dim method = CType(methodCall.MethodBase, MethodInfo)
        Dim result As Object = Nothing

        Select Case method.Name
            Case "Load", "get_Initialized"
                result = True
            Case "get_Navigation", "get_Document"
                result = GetTransparentProxy()
            Case "add_LoadFinished"
                loadFinished = [Delegate].Combine(loadFinished, CType(methodCall.GetArg(0), [Delegate]))
            Case "remove_LoadFinished"
                loadFinished = [Delegate].Remove(loadFinished, CType(methodCall.GetArg(0), [Delegate]))
            Case "Go"
                If TypeOf methodCall.GetArg(0) Is String AndAlso loadFinished IsNot Nothing Then
                    loadFinished.DynamicInvoke(GetTransparentProxy(), New LoadFinishedEventArgs(CStr(methodCall.GetArg(0))))
                End If
            Case "InvokeScript"
                Console.WriteLine(methodCall.GetArg(0))
            Case Else
                If method.ReturnType.IsValueType AndAlso method.ReturnType IsNot GetType(Void) Then
                    result = Activator.CreateInstance(method.ReturnType)
                End If
        End Select
        Return New ReturnMessage(result, Nothing, 0, methodCall.LogicalCallContext, methodCall)
    End Function
End Class

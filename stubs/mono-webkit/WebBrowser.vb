' Stand-in for a web browser engine, loaded by Mono's System.Windows.Forms.WebBrowser when
' MONO_BROWSER_ENGINE=webkit. It keeps a history of addresses and reports each navigation through
' LoadStarted and LoadCommited; it fetches and draws nothing.
' Visual Basic cannot declare IWebBrowser's CreateNewWindow event, whose delegate returns a value,
' so the class that Mono creates by name hands out a proxy that answers IWebBrowser and INavigation.

Namespace Mono.WebKit

    <Engine()> _
    Public Class WebBrowser
        Inherits ContextBoundObject
    End Class

    <AttributeUsage(AttributeTargets.Class)> _
    Friend Class EngineAttribute
        Inherits ProxyAttribute

        Public Overrides Function CreateInstance(ByVal serverType As Type) As MarshalByRefObject
            Return New Engine().GetTransparentProxy()
        End Function
    End Class

    Friend Class Engine
        Inherits RealProxy
        Implements IRemotingTypeInfo

        Private ReadOnly History As New List(Of String)
        Private Index As Integer = -1
        Private Started As LoadStartedEventHandler
        Private Commited As LoadCommitedEventHandler

        Public Sub New()
            MyBase.New(GetType(WebBrowser))
        End Sub

        Public Property TypeName As String Implements IRemotingTypeInfo.TypeName

        Public Function CanCastTo(ByVal type As Type, ByVal o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
            Return type Is GetType(IWebBrowser) OrElse type Is GetType(DOM.INavigation)
        End Function

        Private Function MoveTo(ByVal i As Integer) As Boolean
            If i < 0 OrElse i >= History.Count Then Return False
            Index = i
            If Started IsNot Nothing Then Started(Me, New LoadStartedEventArgs(History(i), ""))
            If Commited IsNot Nothing Then Commited(Me, New LoadCommitedEventArgs(History(i)))
            Return True
        End Function

        Public Overrides Function Invoke(ByVal msg As IMessage) As IMessage
            If TypeOf msg Is Activation.IConstructionCallMessage Then
                Return Services.EnterpriseServicesHelper.CreateConstructionReturnMessage(msg, GetTransparentProxy())
            End If
            Dim c As IMethodCallMessage = msg
            Dim m As MethodInfo = TryCast(c.MethodBase, MethodInfo)
            Dim result As Object = Nothing
            ' Every member not matched below returns Nothing, or the zero value when its return
            ' type is a value type such as Boolean or Integer, so this stub ignores each other
            ' call that a real engine would act on.
            If m IsNot Nothing AndAlso m.ReturnType.IsValueType AndAlso m.ReturnType IsNot GetType(Void) Then result = Activator.CreateInstance(m.ReturnType)
            Select Case c.MethodName
                Case "Load", "get_Initialized"
                    result = True
                Case "get_Navigation"
                    result = GetTransparentProxy()
                Case "add_LoadStarted"
                    Started = [Delegate].Combine(Started, c.Args(0))
                Case "remove_LoadStarted"
                    Started = [Delegate].Remove(Started, c.Args(0))
                Case "add_LoadCommited"
                    Commited = [Delegate].Combine(Commited, c.Args(0))
                Case "remove_LoadCommited"
                    Commited = [Delegate].Remove(Commited, c.Args(0))
                Case "Go"
                    If TypeOf c.Args(0) Is String Then
                        History.RemoveRange(Index + 1, History.Count - Index - 1)
                        History.Add(c.Args(0))
                        MoveTo(Index + 1)
                    End If
                Case "Back"
                    result = MoveTo(Index - 1)
                Case "Forward"
                    result = MoveTo(Index + 1)
                Case "get_CanGoBack"
                    result = Index > 0
                Case "get_CanGoForward"
                    result = Index < History.Count - 1
                Case "get_HistoryCount"
                    result = History.Count
            End Select
            Return New ReturnMessage(result, Nothing, 0, c.LogicalCallContext, c)
        End Function
    End Class
End Namespace

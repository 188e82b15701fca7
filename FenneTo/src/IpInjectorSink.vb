Imports System.IO
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Messaging

''' <summary>
''' Server channel sink that puts the calling client's IP address into the call context under
''' "ClientIP" (modServer.GetClientIP reads it) and passes the message on to the next sink.
''' </summary>
Friend Class IpInjectorSink
    Inherits BaseChannelObjectWithProperties
    Implements IServerChannelSink

    Private _nextSink As IServerChannelSink

    Public Sub New(ByVal nextSink As IServerChannelSink)
        _nextSink = nextSink
    End Sub

    Public Overrides ReadOnly Property Properties() As IDictionary Implements IServerChannelSink.Properties
        Get
            Return MyBase.Properties
        End Get
    End Property

    Public ReadOnly Property NextChannelSink() As IServerChannelSink Implements IServerChannelSink.NextChannelSink
        Get
            Return _nextSink
        End Get
    End Property

    Public Function ProcessMessage(ByVal sinkStack As IServerChannelSinkStack, ByVal requestMsg As IMessage, ByVal requestHeaders As ITransportHeaders, ByVal requestStream As Stream, ByRef responseMsg As IMessage, ByRef responseHeaders As ITransportHeaders, ByRef responseStream As Stream) As ServerProcessing Implements IServerChannelSink.ProcessMessage
        CallContext.SetData("ClientIP", requestHeaders(CommonTransportKeys.IPAddress))
        Return _nextSink.ProcessMessage(sinkStack, requestMsg, requestHeaders, requestStream, responseMsg, responseHeaders, responseStream)
    End Function

    ''' <summary>
    ''' This sink does not push itself on the sink stack, so no response comes back through it.
    ''' </summary>
    Public Sub AsyncProcessResponse(ByVal sinkStack As IServerResponseChannelSinkStack, ByVal state As Object, ByVal msg As IMessage, ByVal headers As ITransportHeaders, ByVal stream As Stream) Implements IServerChannelSink.AsyncProcessResponse
        Throw New NotSupportedException()
    End Sub

    Public Function GetResponseStream(ByVal sinkStack As IServerResponseChannelSinkStack, ByVal state As Object, ByVal msg As IMessage, ByVal headers As ITransportHeaders) As Stream Implements IServerChannelSink.GetResponseStream
        Return Nothing
    End Function
End Class

Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Messaging

''' <summary>
''' Sink provider for the remoting server chain. Each CreateSink call puts an IpInjectorSink in
''' front of the sink built by the next provider.
''' </summary>
Friend Class IpInjectorSinkProvider
    Implements IServerChannelSinkProvider

    Private _nextProvider As IServerChannelSinkProvider

    ''' <summary>
    ''' The configuration properties and provider data are ignored.
    ''' </summary>
    Public Sub New(ByVal properties As IDictionary, ByVal ByValproviderdata As ICollection)
        ' Constructor must exist, or else we get bitten when
        ' constructing a configuration...
    End Sub

    Public Sub New()
        ' Constructor must exist, or else we get bitten when
        ' constructing a configuration...
    End Sub

    ''' <summary>
    ''' Next must be set before this runs, or the call on _nextProvider throws.
    ''' </summary>
    Public Function CreateSink(ByVal channel As IChannelReceiver) As IServerChannelSink Implements IServerChannelSinkProvider.CreateSink
        ' Obey the chain of command...
        Dim nextSink As IServerChannelSink = _nextProvider.CreateSink(channel)

        Return New IpInjectorSink(nextSink)
    End Function

    Public Property [Next]() As IServerChannelSinkProvider Implements IServerChannelSinkProvider.Next
        Get
            Return _nextProvider
        End Get
        Set(ByVal Value As IServerChannelSinkProvider)
            _nextProvider = Value
        End Set
    End Property

    ''' <summary>
    ''' Adds nothing to the channel data store.
    ''' </summary>
    Public Sub GetChannelData(ByVal channelData As IChannelDataStore) Implements IServerChannelSinkProvider.GetChannelData
    End Sub
End Class

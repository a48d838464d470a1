Imports System.Runtime.Serialization

''' <summary>
''' The API's JSON replies as DataContractJsonSerializer reads them. The member names are the ones
''' that API.vb asks for in fields=.
''' </summary>
Namespace MyJSON

    <DataContract>
    Public Class ChannelsClass
        <DataMember> Public list As List(Of ChannelClass)
    End Class

    <DataContract>
    Public Class ChannelClass
        <DataMember> Public id As String
        <DataMember> Public name As String
    End Class

    <DataContract>
    Public Class VideosClass
        <DataMember> Public page As Integer
        <DataMember> Public has_more As Boolean
        <DataMember> Public list As List(Of VideoClass)
    End Class

    <DataContract>
    Public Class VideoClass
        <DataMember> Public id As String
        <DataMember> Public title As String
        ''' <summary>
        ''' The key contains a dot because the reply uses the dotted field name as one flat key, so
        ''' this member is read from "owner.username" as written and not from a nested owner object.
        ''' </summary>
        <DataMember(Name:="owner.username")> Public owner_username As String
        <DataMember(Name:="channel.name")> Public channel_name As String
        <DataMember> Public tags As List(Of String)
        <DataMember> Public language As String
        <DataMember> Public description As String
        <DataMember> Public url As String
        ' Unix seconds, as the API sends them.
        <DataMember(Name:="created_time")> Public created_seconds As Long
        <DataMember(Name:="uploaded_time")> Public uploaded_seconds As Long

        ''' <summary>
        ''' This has no DataMember attribute, so the serializer neither reads nor writes it, and it
        ''' is recomputed from created_seconds on each get.
        ''' </summary>
        Public ReadOnly Property Created_time As DateTime
            Get
                Return FromUnixSeconds(created_seconds)
            End Get
        End Property

        Public ReadOnly Property Uploaded_time As DateTime
            Get
                Return FromUnixSeconds(uploaded_seconds)
            End Get
        End Property

        ''' <summary>
        ''' The seconds are added to the Unix epoch in UTC and then shifted to the machine's zone.
        ''' For example, 1514764800 gives 2018-01-01 00:00 UTC, which shows as 01:00 on a machine
        ''' set to UTC+1. A value of 0 gives the epoch itself.
        ''' </summary>
        Private Shared Function FromUnixSeconds(ByVal seconds As Long) As DateTime
            Return New DateTime(1970, 1, 1, 0, 0, 0, DateTimeKind.Utc).AddSeconds(seconds).ToLocalTime
        End Function
    End Class

End Namespace

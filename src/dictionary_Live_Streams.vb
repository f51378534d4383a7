''' <summary>
''' Holds one live stream's attributes as String properties with no validation or conversion, so
''' callers must parse values such as num, added or tv_archive_duration themselves.
''' </summary>
Public Class dictionary_Live_Streams
    Public Property num As String
    Public Property name As String
    Public Property stream_type As String
    Public Property stream_id As String
    Public Property stream_icon As String
    Public Property epg_channel_id As String
    Public Property added As String
    Public Property category_id As String
    Public Property custom_sid As String
    Public Property tv_archive As String
    Public Property direct_source As String
    Public Property tv_archive_duration As String
End Class

''' <summary>
''' Holds one VOD stream's attributes as String properties with no validation or conversion, so
''' callers must parse values such as rating, rating_5based or added themselves.
''' </summary>
Public Class dictionary_VOD_Streams
    Public Property num As String
    Public Property name As String
    Public Property stream_type As String
    Public Property stream_id As String
    Public Property stream_icon As String
    Public Property rating As String
    Public Property rating_5based As String
    Public Property added As String
    Public Property category_id As String
    Public Property container_extension As String
    Public Property custom_sid As String
    Public Property direct_source As String
End Class

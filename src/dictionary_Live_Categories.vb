''' <summary>
''' Holds one category's id, name and parent id, each as a plain string.
''' </summary>
Public Class dictionary_Live_Categories
    Public Property category_id As String
    Public Property category_name As String
    Public Property parent_id As String
End Class

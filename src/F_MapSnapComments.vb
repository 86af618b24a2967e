''' <summary>
''' Asks for the comment that Map Snap adds, under the map revision, as a review comment.
''' </summary>
Public Class F_MapSnapComments

End Class

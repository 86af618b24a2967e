' Empty task pane form class for the media player capability.
Namespace Capabilities.MediaPlayer
Public Class F_MediaPlayerTaskPane

End Class
End Namespace

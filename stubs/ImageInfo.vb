' Stand-in for the gma.Drawing.ImageInfo EXIF library, which can't be had here. frmADDTrack.ReadDAte
' only declares a variable of this type, so it holds nothing.
Namespace gma.Drawing.ImageInfo
    Public Class Info
    End Class
End Namespace

''' <summary>
''' All setup is in the designer part. The callers fill the grid and the hidden country list.
''' </summary>
Public Class Scoresheet

End Class

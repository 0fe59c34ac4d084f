' Stand-in for the outside Ultima library, which reads the game client's art files. Neither the
' library nor the client's files are on these machines, so this gives a blank placeholder picture
' of the size that the real land tiles have. Only the member that the program calls is here.

Imports System.Drawing

Public Class Art

    ''' <summary>
    ''' The 44 by 44 land-tile picture for a tile ID: here always a new blank placeholder.
    ''' </summary>
    Public Shared Function GetLand(ByVal TileID As Integer) As Bitmap
        Return New Bitmap(44, 44)
    End Function

End Class

' Stand-in for the DevIL.NET wrapper that CSSViewer's Form1 calls (DevIL.DevIL.LoadBitmap), which
' no package serves here. It is not that wrapper: it hands the decoding of the .dds file to the
' native DevIL library (Debian's libdevil1c2, libIL.so.1) through P/Invoke and copies the pixels
' into a Bitmap.

Namespace Global.DevIL

    Public Class DevIL

        Private Const IL_IMAGE_WIDTH As Integer = &HDE4
        Private Const IL_IMAGE_HEIGHT As Integer = &HDE5
        Private Const IL_BGRA As Integer = &H80E1
        Private Const IL_UNSIGNED_BYTE As Integer = &H1401

        Private Shared _initialized As Boolean = False

        Private Declare Sub ilInit Lib "libIL.so.1" ()
        Private Declare Sub ilGenImages Lib "libIL.so.1" (ByVal num As Integer, ByRef images As Integer)
        Private Declare Sub ilBindImage Lib "libIL.so.1" (ByVal image As Integer)
        Private Declare Sub ilDeleteImages Lib "libIL.so.1" (ByVal num As Integer, ByRef images As Integer)
        Private Declare Ansi Function ilLoadImage Lib "libIL.so.1" (ByVal fileName As String) As Byte
        Private Declare Function ilGetInteger Lib "libIL.so.1" (ByVal mode As Integer) As Integer
        Private Declare Function ilCopyPixels Lib "libIL.so.1" (ByVal xOff As Integer, ByVal yOff As Integer, ByVal zOff As Integer, ByVal width As Integer, ByVal height As Integer, ByVal depth As Integer, ByVal format As Integer, ByVal type As Integer, ByVal data As IntPtr) As Integer

        ''' <summary>Loads an image file (a .dds texture) into a 32-bit ARGB bitmap.</summary>
        Public Shared Function LoadBitmap(ByVal path As String) As Bitmap
            If Not _initialized Then
                ilInit()
                _initialized = True
            End If
            ' Native code does not see MONO_IOMAP: the form's backslash paths are turned into this system's.
            Dim nativePath As String = path.Replace("\"c, IO.Path.DirectorySeparatorChar)
            Dim id As Integer = 0
            ilGenImages(1, id)
            Try
                ilBindImage(id)
                If ilLoadImage(nativePath) = 0 Then
                    Throw New IO.IOException("DevIL could not load " & path)
                End If
                Dim width As Integer = ilGetInteger(IL_IMAGE_WIDTH)
                Dim height As Integer = ilGetInteger(IL_IMAGE_HEIGHT)
                Dim bmp As New Bitmap(width, height, Imaging.PixelFormat.Format32bppArgb)
                Dim data = bmp.LockBits(New Rectangle(0, 0, width, height), Imaging.ImageLockMode.WriteOnly, Imaging.PixelFormat.Format32bppArgb)
                Try
                    ilCopyPixels(0, 0, 0, width, height, 1, IL_BGRA, IL_UNSIGNED_BYTE, data.Scan0)
                Finally
                    bmp.UnlockBits(data)
                End Try
                Return bmp
            Finally
                ilDeleteImages(1, id)
            End Try
        End Function

    End Class

End Namespace

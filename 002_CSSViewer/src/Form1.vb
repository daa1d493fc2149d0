''' <summary>
''' Shows pairs of DDS texture images kept beside the executable, with an "_a" and a "_b" file for
''' each of four sets, in two picture boxes, with one radio button per set. Selecting a button loads
''' both files through DevIL into a_bmp and b_bmp and hands them to PictureBox1 and PictureBox2,
''' disposing the images shown before. If a set's "_a" file is absent, both boxes are cleared and
''' that button unchecks itself. Load checks the first button so the Default set shows at start, and
''' closing the form deletes each set's pair whose "_a" file exists.
''' </summary>
Public Class Form1
    Dim a_bmp As Bitmap
    Dim b_bmp As Bitmap

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only the "_a" file's existence is tested before both files of a set are deleted; an
        ' exception from any delete skips the remaining sets and is shown in a message box.
        Try
            If IO.File.Exists(Application.StartupPath & "\Default_a.dds") Then
                IO.File.Delete(Application.StartupPath & "\Default_a.dds")
                IO.File.Delete(Application.StartupPath & "\Default_b.dds")
            End If
            If IO.File.Exists(Application.StartupPath & "\1 Attire_a.dds") Then
                IO.File.Delete(Application.StartupPath & "\1 Attire_a.dds")
                IO.File.Delete(Application.StartupPath & "\1 Attire_b.dds")
            End If
            If IO.File.Exists(Application.StartupPath & "\2 Attire_a.dds") Then
                IO.File.Delete(Application.StartupPath & "\2 Attire_a.dds")
                IO.File.Delete(Application.StartupPath & "\2 Attire_b.dds")
            End If
            If IO.File.Exists(Application.StartupPath & "\3 Attire_a.dds") Then
                IO.File.Delete(Application.StartupPath & "\3 Attire_a.dds")
                IO.File.Delete(Application.StartupPath & "\3 Attire_b.dds")
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting Checked raises RadioButton1_CheckedChanged, so the Default pair loads as the
        ' form opens.
        RadioButton1.Checked = True
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' CheckedChanged fires both when this button becomes checked and when another selection
        ' unchecks it; only the checking event loads images.
        If RadioButton1.Checked = True Then
            If IO.File.Exists(Application.StartupPath & "\Default_a.dds") = True Then
                a_bmp = DevIL.DevIL.LoadBitmap(Application.StartupPath & "\Default_a.dds")
                ' The picture box holds the bitmap from the previous selection, so disposing it
                ' releases that image before a_bmp's new bitmap takes its place.
                If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
                PictureBox1.Image = a_bmp
                ' The "_b" file is loaded without its own existence check; only the "_a" file's
                ' presence decides this branch.
                b_bmp = DevIL.DevIL.LoadBitmap(Application.StartupPath & "\Default_b.dds")
                If PictureBox2.Image IsNot Nothing Then PictureBox2.Image.Dispose()
                PictureBox2.Image = b_bmp
            Else
                ' When the pair is missing, both boxes are emptied and the button unchecks itself,
                ' which raises this handler again with Checked False, so that second call does
                ' nothing.
                PictureBox1.Image = Nothing
                PictureBox2.Image = Nothing
                RadioButton1.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same steps as RadioButton1_CheckedChanged, applied to the "1 Attire" pair.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            If IO.File.Exists(Application.StartupPath & "\1 Attire_a.dds") = True Then
                a_bmp = DevIL.DevIL.LoadBitmap(Application.StartupPath & "\1 Attire_a.dds")
                If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
                PictureBox1.Image = a_bmp
                b_bmp = DevIL.DevIL.LoadBitmap(Application.StartupPath & "\1 Attire_b.dds")
                If PictureBox2.Image IsNot Nothing Then PictureBox2.Image.Dispose()
                PictureBox2.Image = b_bmp
            Else
                PictureBox1.Image = Nothing
                PictureBox2.Image = Nothing
                RadioButton2.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same steps as RadioButton1_CheckedChanged, applied to the "2 Attire" pair.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then
            If IO.File.Exists(Application.StartupPath & "\2 Attire_a.dds") = True Then
                a_bmp = DevIL.DevIL.LoadBitmap(Application.StartupPath & "\2 Attire_a.dds")
                If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
                PictureBox1.Image = a_bmp
                b_bmp = DevIL.DevIL.LoadBitmap(Application.StartupPath & "\2 Attire_b.dds")
                If PictureBox2.Image IsNot Nothing Then PictureBox2.Image.Dispose()
                PictureBox2.Image = b_bmp
            Else
                PictureBox1.Image = Nothing
                PictureBox2.Image = Nothing
                RadioButton3.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same steps as RadioButton1_CheckedChanged, applied to the "3 Attire" pair.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked = True Then
            If IO.File.Exists(Application.StartupPath & "\3 Attire_a.dds") = True Then
                a_bmp = DevIL.DevIL.LoadBitmap(Application.StartupPath & "\3 Attire_a.dds")
                If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
                PictureBox1.Image = a_bmp
                b_bmp = DevIL.DevIL.LoadBitmap(Application.StartupPath & "\3 Attire_b.dds")
                If PictureBox2.Image IsNot Nothing Then PictureBox2.Image.Dispose()
                PictureBox2.Image = b_bmp
            Else
                PictureBox1.Image = Nothing
                PictureBox2.Image = Nothing
                RadioButton4.Checked = False
            End If
        End If
    End Sub
End Class

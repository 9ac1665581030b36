''' <summary>
''' Picks a picture for the selected controller and copies it to
''' c:\SDScontroller\Image\(controller name).jpg, the file PictureFrm.LoadImg shows.
''' </summary>
Public Class AddImageFrm

    Private Sub AddImageFrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = Main.Controller(Main.Address)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim FileName As String
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            FileName = "c:\SDScontroller\Image\" & Main.Controller(Main.Address) & ".jpg"
            System.IO.File.Copy(OpenFileDialog1.FileName, FileName, True)
            ' Read through a stream so the copied file is not kept locked.
            PictureBox1.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(FileName)))
            If PictureFrm.Visible Then PictureFrm.LoadImg()
        End If
    End Sub
End Class

''' <summary>
''' When Button1 is clicked, opens the file named in TextBox1 and shows its CRC32 as eight uppercase
''' hex digits.
''' </summary>
Public Class Form1
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Using stream = IO.File.OpenRead(TextBox1.Text)
            Label1.Text = New CRC32().GetCrc32(stream).ToString("X8")
        End Using
    End Sub
End Class

''' <summary>
''' Runs the built program as a process, then checks CRC32 results directly and through Form1
''' against known CRC-32 values.
''' </summary>
Public Class JobTests
    <Fact>
    Sub ProgramStartsAndKeepsRunning()
        Using program = Diagnostics.Process.Start("mono", """" & GetType(CRC32).Assembly.Location & """")
            ' False means the program was still running after five seconds, and Kill then ends it.
            Assert.False(program.WaitForExit(5000))
            program.Kill()
        End Using
    End Sub

    <Fact>
    Sub MainWindowShowsCrcOfFile()
        Dim path = IO.Path.GetTempFileName()
        File.WriteAllText(path, "123456789")
        Using form As New Form1()
            ' Show comes first because PerformClick raises Click only on a button that can be
            ' selected.
            form.Show()
            form.TextBox1.Text = path
            form.Button1.PerformClick()
            Assert.Equal("CBF43926", form.Label1.Text)
        End Using
        File.Delete(path)
    End Sub

    <Fact>
    Sub Crc32OfFirstBytesStartsAtByteZero()
        Dim stream As Stream = New MemoryStream(Text.Encoding.ASCII.GetBytes("123456789abc"))
        ' Seeking to the end first shows that the nine-byte read starts at byte zero, not at the
        ' current position.
        stream.Seek(0, SeekOrigin.End)
        Assert.Equal(&HCBF43926, New CRC32().GetCrc32(stream, 9))
        ' A count of 20 over nine bytes still gives the nine-byte value.
        Assert.Equal(&HCBF43926, New CRC32().GetCrc32(New MemoryStream(Text.Encoding.ASCII.GetBytes("123456789")), 20))
    End Sub

    <Fact>
    Sub Crc32OfStreamLongerThanBufferIsWhole()
        Assert.Equal(&HDA865B0D, New CRC32().GetCrc32(New MemoryStream(New Byte(2999) {})))
    End Sub
End Class

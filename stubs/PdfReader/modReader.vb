' Stand-in for the PDF reader (AcroRd32.exe) that Help > Manual starts through the App Paths entry of the
' registry, with the manual file as its argument. Drawing PDF pages is a renderer's work, so this plain reader
' opens the file it is given, checks that it is a PDF and shows its name in a window until it is closed.
Module modReader

    Sub Main(ByVal args() As String)
        Dim sFile As String = String.Join(" ", args).Trim(""""c, " "c).Replace("\"c, IO.Path.DirectorySeparatorChar)
        Dim bHead(4) As Byte
        Try
            Using fs As New IO.FileStream(sFile, IO.FileMode.Open, IO.FileAccess.Read)
                fs.Read(bHead, 0, 5)
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AcroRd32")
            Environment.Exit(1)
        End Try
        If Text.Encoding.ASCII.GetString(bHead) <> "%PDF-" Then
            MessageBox.Show(sFile & ": not a PDF file", "AcroRd32")
            Environment.Exit(1)
        End If
        Dim fm As New Form With {.Text = IO.Path.GetFileName(sFile), .Width = 600, .Height = 400}
        fm.Controls.Add(New Label With {.Text = IO.Path.GetFullPath(sFile), .Dock = DockStyle.Fill})
        Application.Run(fm)
    End Sub

End Module

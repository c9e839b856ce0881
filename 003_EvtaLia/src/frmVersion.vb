''' <summary>
''' Shows a version box whose picture is a splash image picked by modMain.sLang, "ja" getting the
''' Japanese file and any other value the English one. Loading enables tmrFirst, and each tick draws
''' sVersion in bold 12-point text at 30% of the picture's width and 65% of its height, straight
''' onto the control's surface. OK closes the form, and closing detaches and disposes the image.
''' </summary>
Public Class frmVersion

    Private Sub frmVersion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Select Case modMain.sLang
            Case "ja"    '// 日本語
                Me.picImage.Image = System.Drawing.Image.FromFile(Application.StartupPath & "/jpg/SplashJpLite.JPG")
            Case Else    '// その它の国
                Me.picImage.Image = System.Drawing.Image.FromFile(Application.StartupPath & "/jpg/SplashEnLite.JPG")
        End Select

        tmrFirst.Enabled = True

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Close()

    End Sub

    Private Sub frmVersion_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ' Detaching first keeps the PictureBox from painting a disposed image; Image.FromFile
        ' holds its file open until disposal.
        Dim img As System.Drawing.Image = Me.picImage.Image
        Me.picImage.Image = Nothing
        If img IsNot Nothing Then img.Dispose()

    End Sub

    Private Sub tmrFirst_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrFirst.Tick

        Dim g As Graphics
        Dim objNewFont As System.Drawing.Font

        g = Me.picImage.CreateGraphics()
        objNewFont = New System.Drawing.Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        g.DrawString(sVersion, objNewFont, System.Drawing.Brushes.Black, _
                    Me.picImage.Width * 0.3, _
                    Me.picImage.Height * 0.65)
        objNewFont.Dispose()
        g.Dispose()

    End Sub

End Class

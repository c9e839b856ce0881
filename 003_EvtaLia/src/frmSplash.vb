' Shows a startup splash picture chosen by modMain.sLang ("ja" gets the Japanese image, any other
' value the English one) and starts tmrSplash. On the first tick the form sets CancelPause and
' closes itself through the shared fmSplash reference, and the Closed handler then sets that
' reference to Nothing.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class frmSplash

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

#Region "処理"

    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sFile As String
        Dim sLang As String

        Try
            sLang = modMain.sLang

            If sLang = "ja" Then
                sFile = System.Windows.Forms.Application.StartupPath & "/jpg/SplashJpLite.JPG"
            Else
                sFile = System.Windows.Forms.Application.StartupPath & "/jpg/SplashEnLite.JPG"
            End If

            ' Dir returns an empty string when the file is absent, so a missing image leaves the
            ' picture box blank instead of making FromFile raise.
            If Dir(sFile) <> vbNullString Then
                Me.picImage.Image = System.Drawing.Image.FromFile(sFile)
            End If

            Me.tmrSplash.Enabled = True
        Catch ex As Exception
            WriteLogFile("frmSplash:frmSplash_Load:" & ex.Message)
        End Try

    End Sub
    Private Sub frmSplash_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        fmSplash = Nothing

    End Sub

    Private Sub tmrSplash_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrSplash.Tick

        ' The timer is stopped first so this tick runs only once.
        Me.tmrSplash.Enabled = False
        CancelPause = True
        fmSplash.Close()

    End Sub

#End Region

End Class

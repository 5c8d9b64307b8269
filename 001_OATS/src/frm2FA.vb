' Shows a two-factor binding dialog. The constructor stores a binding code, an image URL, an app
' name and a guide URL, then builds the form and applies localized captions. On load, the code
' label and download button caption are filled from those values, and the image at the binding URL
' is downloaded and scaled into the picture box. The download button opens the guide URL with the
' system's default handler when it begins with http, and the close button closes the form.
Imports System.IO
Imports System.ComponentModel
Imports System.Web
Imports System.Windows.Forms.Application
Imports System.Drawing.Bitmap
Imports System.Drawing.Imaging
Imports System.Drawing.Image

Public Class frm2FA

    Inherits System.Windows.Forms.Form
    Dim isExistUser As Boolean
    Dim bindCode As String
    Dim bindUrl As String
    Dim guideUrl As String
    Dim keyName As String

    ''' <summary>
    ''' The four arguments are kept in fields because Load and the download button read them only
    ''' after construction.
    ''' </summary>
    Public Sub New(ByVal bindingCode As String, ByVal bindingUrl As String, ByVal keyAppName As String, ByVal guidingUrl As String)

        MyBase.New()
        bindCode = bindingCode
        bindUrl = bindingUrl
        keyName = keyAppName
        guideUrl = guidingUrl

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Call initComponentsLanguage()
        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub frm2FA_Load(ByVal sender As Object, _
                            ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim oWebClient As System.Net.WebClient
            Dim oImage As Bitmap
            ' Replaces the bare caption set by initComponentsLanguage with the localized text, a
            ' colon and the binding code.
            bCodeTxtLbl.Text = LangStr(446) + ": " + bindCode

            ' String 453 is used as a format string, with the app name as its {0} argument.
            downloadBtn.Text = String.Format(LangStr(453), keyName)

            oWebClient = New System.Net.WebClient
            ' A download or image failure is logged and skips the steps below; the key label
            ' and button caption are already set above.
            Using oWebClient
                Using oStream As New System.IO.MemoryStream(oWebClient.DownloadData(bindUrl))
                    Using oOriginal As System.Drawing.Image = System.Drawing.Bitmap.FromStream(oStream)
                        ' Redraws the downloaded image at the picture box's current size, so the
                        ' image fills the box whatever the source resolution, and the new bitmap
                        ' stays usable after the stream and original are disposed.
                        oImage = New System.Drawing.Bitmap(oOriginal, New Size(qrPBox.Width, qrPBox.Height))
                    End Using
                End Using
            End Using
            qrPBox.Image = oImage

        Catch ex As Exception
            writeErrorLog("frm2FA", "frm2FA_Load", ex, "", "", False)
        End Try


    End Sub


    Private Sub frm2FA_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed

    End Sub

    Private Sub initComponentsLanguage()
        Label1.Text = LangStr(445)
        bCodeTxtLbl.Text = LangStr(446)
        closeBtn.Text = LangStr(161)

    End Sub

    Private Sub closeBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles closeBtn.Click
        Me.Close()
    End Sub

    Private Sub downloadBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downloadBtn.Click
        Try
            If Not guideUrl = String.Empty Then
                If guideUrl.Substring(0, 4).ToLower = "http" Then
                    System.Diagnostics.Process.Start(guideUrl)
                End If
            End If

        Catch ex As Exception
            writeErrorLog("frm2FA", "downloadBtn_Click", ex, "", "", False)
        End Try

    End Sub

End Class

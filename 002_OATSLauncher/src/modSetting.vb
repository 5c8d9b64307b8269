' Reads a four-line settings file from the CONFIG folder beside the program into three public
' module fields. Lines must appear in a fixed order (language, comCode, comName, ldColor), and
' each is checked only for its own prefix. The text after the first "=" becomes the field's value.
' A missing file or missing lines leave the fields at their empty defaults, and any read error is
' swallowed.
Imports System.IO

Module modSetting
    ''' <summary>
    ''' The leading backslash is needed because Application.StartupPath has no trailing separator.
    ''' </summary>
    Private Const PATH_CONFIG As String = "\CONFIG"
    Private Const FILE_GLOBAL As String = "globeSetting.txt"

    Public companyCode As String = ""
    Public companyName As String = ""
    Public loadingColor As String = ""

    Public Sub loadGlobalSettings()
        Dim path As String
        Dim sReader As StreamReader
        Dim buf As String
        Dim pos As Integer

        Try

            path = System.Windows.Forms.Application.StartupPath() & PATH_CONFIG & "\" & FILE_GLOBAL

            If File.Exists(path) = True Then
                sReader = New StreamReader(path)

                ''# language=english
                buf = sReader.ReadLine

                ' The first line is consumed so that the later reads line up, and its value is not
                ' kept.
                If Not IsNothing(buf) Then
                    buf = Trim(buf)
                    pos = buf.IndexOf("language=")

                    If pos <> -1 Then
                        pos = buf.IndexOf("=")
                    End If
                End If

                ''# comCode= (Company Code)
                buf = sReader.ReadLine

                If Not IsNothing(buf) Then
                    buf = Trim(buf)
                    pos = buf.IndexOf("comCode=")

                    If pos <> -1 Then
                        pos = buf.IndexOf("=")
                        ' pos is the first "=", so "comCode=AB=1" yields "AB=1".
                        companyCode = buf.Substring(pos + 1)
                    End If
                End If

                ''# comName= (Company Name)
                buf = sReader.ReadLine

                If Not IsNothing(buf) Then
                    buf = Trim(buf)
                    pos = buf.IndexOf("comName=")

                    If pos <> -1 Then
                        pos = buf.IndexOf("=")
                        companyName = buf.Substring(pos + 1)
                    End If
                End If

                ''# ldColor= (Loading Color)
                buf = sReader.ReadLine

                If Not IsNothing(buf) Then
                    buf = Trim(buf)
                    pos = buf.IndexOf("ldColor=")

                    If pos <> -1 Then
                        pos = buf.IndexOf("=")
                        loadingColor = buf.Substring(pos + 1)
                    End If
                End If
                sReader.Close()

            End If

        Catch ex As Exception

        End Try


    End Sub
End Module

Imports OATS_Launcher

Public Class LauncherTests

    <Fact>
    Public Sub LoadingShowsCompanyNameAndColourFromGlobalSettings()
        Dim dir = Path.Combine(Application.StartupPath, "CONFIG")
        Directory.CreateDirectory(dir)
        File.WriteAllLines(Path.Combine(dir, "globeSetting.txt"), {"language=0", "comCode=CS", "comName=Test Securities Ltd", "ldColor=#336699"})
        UI.Run(Sub()
                   Dim f As New frmLoading
                   UI.Load(f)
                   Assert.Equal("Test Securities Ltd", f.lblCompanyName.Text)
                   Assert.Equal(Color.FromArgb(&H33, &H66, &H99).ToArgb(), f.Panel1.BackColor.ToArgb())
                   f.Dispose()
               End Sub)
    End Sub
End Class

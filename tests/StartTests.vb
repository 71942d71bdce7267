''' <summary>
''' Covers the main window's first start. An empty DBLocation is set to the local app-data path, the
''' AppData files and an Images folder are created there, and default certificate design settings
''' are saved. Web and email link clicks are checked through the xdg-open recorder's log, which
''' gains one line for each target opened.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartWithEmptyDBLocationCopiesAppDataAndShowsCurrentDatabase()
        Ui.Run(Sub()
                   ' Clearing both DBLocation and LastDB makes this a first start; StartProgram
                   ' instead sets a new temporary folder.
                   Global.Caldario.My.MySettings.Default.DBLocation = ""
                   Global.Caldario.My.MySettings.Default.LastDB = ""
                   Ui.Shown.Clear()
                   Dim main As New frmMain
                   main.Show()
                   Dim sDBLocation As String = Global.Caldario.My.MySettings.Default.DBLocation
                   Assert.Equal(Application.LocalUserAppDataPath, sDBLocation)
                   For Each sFile As String In New String() {"caldario.mdb", "caldario.mdw", "certificate.txt", "rptscorelistL.rdlc", "rptscorelistP.rdlc", "caldario.chm"}
                       Assert.True(IO.File.Exists(sDBLocation & "\" & sFile), sFile)
                   Next
                   Assert.True(IO.Directory.Exists(sDBLocation & "\Images"))
                   Assert.Equal("Current Database: Caldario", main.lblCurrent.Text)
                   ' The last link of each label carries its target.
                   Assert.Equal("http://www.antler.example", main.llWeb.Links.Cast(Of LinkLabel.Link).Last().LinkData)
                   Assert.Equal("mailto:contact@antler.example", main.llEmail.Links.Cast(Of LinkLabel.Link).Last().LinkData)
                   Assert.Empty(Ui.Shown)
                   main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub WebAndEmailLinksOpenTheirTargetsThroughXdgOpen()
        Ui.Run(Sub()
                   Dim main As frmMain = Ui.StartProgram()
                   Dim sLog As String = Ui.NewXdgOpenLog()
                   ' OnLinkClicked is raised with the label's last link, the one that carries the
                   ' target.
                   Dim click As Action(Of LinkLabel) = Sub(l) Ui.Raise(l, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(l.Links.Cast(Of LinkLabel.Link).Last()))
                   click(main.llWeb)
                   Assert.Equal({"http://www.antler.example"}, Ui.Recorded(sLog, 1))
                   click(main.llEmail)
                   ' The log is not emptied between clicks, so the second read holds both lines in
                   ' click order.
                   Assert.Equal({"http://www.antler.example", "mailto:contact@antler.example"}, Ui.Recorded(sLog, 2))
                   Assert.Empty(Ui.Shown)
                   main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub StartSavesTheCertificateDesignDefaultsAndKeepsAChangedChoice()
        Ui.Run(Sub()
                   Dim settings As Global.Caldario.My.MySettings = Global.Caldario.My.MySettings.Default
                   ' A first start (no DBLocation yet) saves the settings.
                   Dim firstStart As Action = Sub()
                                                  ' Only DBLocation is cleared, so the saved template
                                                  ' choices remain from before.
                                                  settings.DBLocation = ""
                                                  Dim main As New frmMain
                                                  main.Show()
                                                  main.Dispose()
                                              End Sub
                   firstStart()
                   settings.Reload()
                   Assert.Equal(Drawing.Color.White, settings.CertBGColor)
                   Assert.Equal(Drawing.Color.Black, settings.CertTxtColor)
                   Assert.Equal({"CaldarioLogo", "Yes", "1", "None"}, {settings.TemplateGraphic, settings.TemplateIncContact, settings.TemplateLayout, settings.TemplateFrame})
                   ' A layout changed and saved before a second first start survives it, so that
                   ' start keeps a choice already made.
                   settings.TemplateLayout = "3"
                   settings.Save()
                   firstStart()
                   settings.Reload()
                   Assert.Equal("3", settings.TemplateLayout)
                   ' Restored to 1 and saved for later tests that read the shared settings.
                   settings.TemplateLayout = "1"
                   settings.Save()
               End Sub)
    End Sub
End Class

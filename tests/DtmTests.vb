' The DTM's jobs, run through its classes as the frame creates them.
Public Class DtmTests

    <Fact>
    Public Sub InstallationPathIsTheFolderOfTheDtmAssembly()
        ' CreateObject goes through the registered COM ProgId, as the frame does, and the result
        ' is bound to the base type to read the path that its constructor stored.
        Dim dtm As CDtmMainPrototypeHART = CreateObject("LRxx_HART_SIL_FDT12.CDtmMain")
        Assert.Equal(Path.GetDirectoryName(GetType(CDtmMain).Assembly.Location), dtm.InstallationPath)
    End Sub

    <Fact>
    Public Sub AboutDialogShowsTheVersionOnceTheRuntimeContextIsGiven()
        Dim dtm As Object = CreateObject("LRxx_HART_SIL_FDT12.CDtmMain")
        ' Before any runtime context is given, the version label is followed by nothing; once
        ' RTContext holds any object, the label carries the assembly version.
        Assert.Equal({"About IKS DTM", "IKS DTM Version: "}, ShowAbout(dtm))
        dtm.RTContext = New Object()
        Dim version As String = GetType(CDtmMain).Assembly.GetName().Version.ToString()
        Assert.Equal({"About IKS DTM", "IKS DTM Version: " & version}, ShowAbout(dtm))
    End Sub

    ' Calls AboutDialog and returns the caption and text of the box that it shows, which it closes;
    ' under Mono the box is a form in Application.OpenForms that keeps its text in msgbox_text.
    Private Shared Function ShowAbout(ByVal dtm As Object) As Object()
        Dim shown As Object() = Nothing
        ' The timer ticks on the UI thread while the box's modal loop runs. The first tick that
        ' finds an open form reads that form and closes it, which lets AboutDialog return.
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    If Application.OpenForms.Count = 0 Then Return
                    Dim box As Form = Application.OpenForms(0)
                    shown = {box.Text, box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)}
                    box.Close()
                End Sub
            timer.Start()
            dtm.AboutDialog()
        End Using
        ' Stays Nothing if no form was ever open on a tick.
        Return shown
    End Function

    <Fact>
    Public Sub GuiControlIsTheDesignedControlOfTheDtmAssembly()
        Dim gui As CDtmGUIControl = CreateObject("LRxx_HART_SIL_FDT12.CDtmGUIControl")
        Assert.Equal("CDtmGUIControl", gui.Name)
        Assert.Equal(New Drawing.Size(776, 640), gui.Size)
        Assert.Equal(GetType(CDtmGUIControl).Assembly.FullName, gui.AssemblyName)
    End Sub

    <Fact>
    Public Sub RegistrationListsTheControlUnderHartUntilUnregistered()
        ' The COM register and unregister functions are called directly. They write to the real
        ' current-user registry.
        CDtmGUIControl.RegisterFunction(GetType(CDtmGUIControl))
        Assert.Contains(CDtmGUIControl.ProgIdId, HartCatalogue())
        CDtmGUIControl.UnregisterFunction(GetType(CDtmGUIControl))
        ' Unregister deletes the value without throwing when it is absent, so repeated runs still
        ' pass.
        Assert.DoesNotContain(CDtmGUIControl.ProgIdId, HartCatalogue())
    End Sub

    Private Shared Function HartCatalogue() As String()
        ' OpenSubKey returns Nothing when the key does not exist. The key exists here because
        ' Register, and also Unregister, create it.
        Using key As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\IKS\DTM\Runtime\HART")
            Return key.GetValueNames()
        End Using
    End Function

    <Fact>
    Public Sub DtmVersionIsTheDtmMasterVersion()
        ' Compares the strings, so the master version must be written in full four-part form.
        Assert.Equal(LANTAVIA.Libraries.CAssemblyInfo.DtmMasterVersion, GetType(CDtmMain).Assembly.GetName().Version.ToString())
    End Sub

    <Fact>
    Public Sub DtmCompanyAndCopyrightAreTheCompanyProfile()
        Dim dtmAssembly As Assembly = GetType(CDtmMain).Assembly
        Assert.Equal(CompanyProfiles.CompanyProfiles.AssemblyCompany, dtmAssembly.GetCustomAttribute(Of AssemblyCompanyAttribute)().Company)
        Assert.Equal(CompanyProfiles.CompanyProfiles.AssemblyCopyright, dtmAssembly.GetCustomAttribute(Of AssemblyCopyrightAttribute)().Copyright)
    End Sub

End Class

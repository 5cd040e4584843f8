' Stand-in for an FDT frame application and for the COM registration that installs a DTM, neither
' of which can be had: it registers the DTM, creates it, hands it a runtime context and shows the
' GUI controls that the runtime's catalogue lists under HART.
Module FdtFrame

    ' FdtFrame.exe <DTM assembly> <DTM ProgId> registers and shows the DTM;
    ' FdtFrame.exe /u <DTM assembly> unregisters it.
    Sub Main(ByVal args As String())
        Dim unregister As Boolean = args(0) = "/u"
        Dim dtmAssembly As Assembly = Assembly.LoadFrom(args(If(unregister, 1, 0)))
        Dim comFunction As Type = If(unregister, GetType(ComUnregisterFunctionAttribute), GetType(ComRegisterFunctionAttribute))
        For Each t As Type In dtmAssembly.GetTypes()
            For Each m As MethodInfo In t.GetMethods(BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static)
                If m.IsDefined(comFunction, False) Then m.Invoke(Nothing, New Object() {t})
            Next
        Next
        If unregister Then Return

        Dim frame As New Form With {.AutoSize = True}
        Dim dtm As Object = CreateObject(args(1))
        dtm.RTContext = frame
        Dim menu As New MenuStrip()
        menu.Items.Add("About", Nothing, Sub() dtm.AboutDialog())
        Dim panel As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoSize = True}
        Using catalogue As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\IKS\DTM\Runtime\HART")
            For Each progId As String In catalogue.GetValueNames()
                Dim gui As Object = CreateObject(progId)
                frame.Text = gui.AssemblyName
                panel.Controls.Add(gui)
            Next
        End Using
        frame.Controls.Add(panel)
        frame.Controls.Add(menu)
        frame.MainMenuStrip = menu
        Application.Run(frame)
    End Sub

End Module

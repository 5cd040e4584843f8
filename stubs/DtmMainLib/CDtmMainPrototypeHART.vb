' Stand-in for the DTM Master library (DtmMainLib), which can't be had: the base of a HART DTM,
' with only the members that the DTM calls.
Namespace Global.DtmMainLib.DtmMain

    Public Class CDtmMainPrototypeHART

        Private ReadOnly m_sInstallationPath As String

        ' The runtime context that the frame hands the DTM; Nothing until it does.
        Public Property RTContext As Object

        Public Sub New(ByVal installationPath As String, ByVal bOption As Boolean)
            m_sInstallationPath = installationPath
        End Sub

        Public ReadOnly Property InstallationPath() As String
            Get
                Return m_sInstallationPath
            End Get
        End Property

        Public Overridable Sub AboutDialog()
        End Sub

    End Class

End Namespace

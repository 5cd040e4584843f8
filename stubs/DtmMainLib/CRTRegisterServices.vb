' Stand-in for the DTM Master library's runtime (IKS.DTM.FDT.Runtime), which can't be had: it keeps
' the catalogue of registered GUI controls in the current user's registry, by protocol.
Namespace Global.IKS.DTM.FDT.Runtime

    Public Class CRTRegisterServices

        Private Const CatalogueKey As String = "Software\IKS\DTM\Runtime\"

        Public Enum RTCommProtocolId
            HART
        End Enum

        ' Records the ProgId of t under the protocol.
        Public Shared Sub Register(ByVal t As Type, ByVal protocol As RTCommProtocolId)
            Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(CatalogueKey & protocol.ToString())
                key.SetValue(Marshal.GenerateProgIdForType(t), t.AssemblyQualifiedName)
            End Using
        End Sub

        ' Removes the ProgId of t under whichever protocol it stands.
        Public Shared Sub Unregister(ByVal t As Type)
            For Each protocol As String In [Enum].GetNames(GetType(RTCommProtocolId))
                Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(CatalogueKey & protocol)
                    key.DeleteValue(Marshal.GenerateProgIdForType(t), False)
                End Using
            Next
        End Sub

    End Class

End Namespace

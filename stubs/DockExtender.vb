' Stand-in for SelbeVia.DockExtender, the docking library's VS2005-look renderer, which is not
' rebuilt: SetSchema leaves the panel's look as it is.
Namespace SelbeVia.DockExtender.VS2005Style

    Public Class Extender

        Public Enum Schema
            VisualStudio2005
        End Enum

        Public Shared Sub SetSchema(ByVal panel As WeifenLuo.WinFormsUI.DockPanel, ByVal schema As Schema)
        End Sub
    End Class
End Namespace

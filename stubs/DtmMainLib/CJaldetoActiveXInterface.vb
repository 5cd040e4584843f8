' Stand-in for the DTM Master library (DtmMainLib), which can't be had: the base of a DTM's GUI control.
Namespace Global.DtmMainLib.GUI

    Public Class CJaldetoActiveXInterface
        Inherits UserControl
    End Class

End Namespace

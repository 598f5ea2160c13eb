' Stand-in for DevComponents Instrumentation (not served by any registry here): the gauge is a plain
' panel; nothing is drawn on it.
Namespace DevComponents.Instrumentation

    Public Class GaugeControl
        Inherits Panel
    End Class

End Namespace

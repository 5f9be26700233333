' Stand-in for the Compact Framework's soft keyboard (Microsoft.WindowsCE.Forms.InputPanel).
' This machine has no soft keyboard; the physical one serves, so Enabled only keeps its value.
Imports System.ComponentModel

Namespace Microsoft.WindowsCE.Forms

    Public Class InputPanel
        Inherits Component

        Public Property Enabled As Boolean

    End Class

End Namespace

' Builds the index form through InitializeComponent, releases its components on disposal, and
' exposes a tooltip and two context menus.
Partial Public Class frm_Index
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checked once per instance for whether the OS supports visual themes.
    ''' </summary>
    Private isRunningXPOrLater As Boolean = OSFeature.Feature.IsPresent(OSFeature.Themes)

    Public DoubleClicking As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, not during finalization.
        If disposing Then
            If components IsNot Nothing Then components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents contextツール As System.Windows.Forms.ContextMenuStrip
    Public WithEvents contextListView As System.Windows.Forms.ContextMenuStrip

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class OptionsForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declares a var for the themes folder
    ''' </summary>
    Private ThemesPath As String = Application.StartupPath & IO.Path.DirectorySeparatorChar & "themes" & IO.Path.DirectorySeparatorChar

    ''' <summary>
    ''' Declares a var for the languages folder
    ''' </summary>
    Private LanguagePath As String = Application.StartupPath & "\languages\"

    ''' <summary>
    ''' Declares a var for the site link
    ''' </summary>
    Private _siteLink As String = "http://www.owl-clock-site.example"

    ''' <summary>
    ''' The implicit MyBase.New() and the field initializers for ThemesPath, LanguagePath and
    ''' _siteLink run before InitializeComponent, so those values are already set while the controls
    ''' are built. Every control field stays Nothing until InitializeComponent returns, so any code
    ''' added here must come after that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes MyBase.Dispose run even if disposing the component container throws,
        ' so the window handle and child controls are still released.
        Try
            ' The container is disposed only when disposing is True, meaning Dispose was called
            ' and not the finalizer. During finalization the contained components may already be
            ' finalized. The Nothing check covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class

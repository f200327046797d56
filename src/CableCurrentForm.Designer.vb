<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Partial Class CableCurrentForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TimStart As Timer
    Friend WithEvents TimBar As Timer
    Friend WithEvents TimSchr As Timer
    Friend WithEvents TimVyp As Timer
    Friend WithEvents imgSCHR As PictureBox
    Friend WithEvents PowerInLabel As Label
    Friend WithEvents imgZem As PictureBox
    Friend WithEvents cmbModpor As ComboBox
    Friend WithEvents Label15 As Label
    Friend WithEvents imgNamitka As PictureBox
    Friend WithEvents imgUloz As PictureBox
    Friend WithEvents txtUloz As TextBox
    Friend WithEvents InstallMethodCombo As ComboBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents lblPPoj As Label
    Friend WithEvents imgUSP As PictureBox
    Friend WithEvents imgIz As PictureBox
    Friend WithEvents ResultLabel As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents AllowableCurrentLabel As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents txtTO As TextBox
    Friend WithEvents txtPR As TextBox
    Friend WithEvents txtPZV As TextBox
    Friend WithEvents txtIz As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txtMat As TextBox
    Friend WithEvents cmbPoč As ComboBox
    Friend WithEvents ArrangementCombo As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents cmbTO As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents CrossSectionCombo As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents cmbPZV As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents cmbIz As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents cmbMat As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents cmdVykon As Button
    Friend WithEvents cmdIJITM As Button
    Friend WithEvents cmdE2733 As Button
    Friend WithEvents cmdgF As Button
    Friend WithEvents cmdgF1 As Button
    Friend WithEvents cmdIJIT As Button
    Friend WithEvents cmdgG As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Bar As ProgressBar
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents mnuPomoc As ToolStripMenuItem
    Friend WithEvents mnuUloz As ToolStripMenuItem
    Friend WithEvents mnuPrumer As ToolStripMenuItem
    Friend WithEvents mnuUsporadani As ToolStripMenuItem
    Friend WithEvents mnuCSN As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents mnuLicence As ToolStripMenuItem
    Friend WithEvents mnuZavri As ToolStripMenuItem
End Class

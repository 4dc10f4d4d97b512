<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents OpenFileButton As System.Windows.Forms.Button
    Friend WithEvents FileLabel As System.Windows.Forms.Label
    Friend WithEvents SwapPlayerBox As System.Windows.Forms.GroupBox
    Friend WithEvents SwapWithBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PlayerSelectionBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents SwapModelBox As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ModelSelectionBox As System.Windows.Forms.ComboBox
    Friend WithEvents SwapWithBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents SaveFileButton As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Hashes As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' DoWork of a BackgroundWorker runs off the UI thread, so form controls should only be updated
    ''' from ProgressChanged or RunWorkerCompleted.
    ''' </summary>
    Friend WithEvents Replacer As System.ComponentModel.BackgroundWorker

    Dim StrUtils As New Utils
    'init variables
    Dim search As String
    Dim WhichBox As Integer = 0
    ''' <summary>
    ''' These are held as eight-character uppercase hex text, not as numbers or bytes.
    ''' </summary>
    Dim michael As String = "0D7114C9"
    Dim franklin As String = "9B22DBAF"
    Dim trevor As String = "9B810FA2"
    Dim found As String
    ''' <summary>
    ''' This stays Nothing until a file is read into it.
    ''' </summary>
    Dim file As Byte()
    Dim finishcode As Object = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is always disposed, even if disposing the
        ' components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class

' Declares the form's shared state, including data file paths under the user's roaming application
' data folder, builds the designer controls on construction, and releases them on disposal.
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D

Partial Public Class PressureForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public testPoints As New DataTable()
    Public Units As New Dictionary(Of String, Double)
    Public aplfileDir As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\MivoLin"
    ''' <summary>
    ''' This path depends on aplfileDir already being set, which holds because field initializers
    ''' run in declaration order.
    ''' </summary>
    Public calvetoFilePath As String = aplfileDir & "\APLdata.aplx"

    Public EncriptaplFilePath As String = aplfileDir & "\EncryptCALVETO.aplx"

    Public loadingCompleted As Boolean = False

    Friend TP As New Module1.TestPoint()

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
            ' Sits in Finally so the base form is still disposed even if disposing components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

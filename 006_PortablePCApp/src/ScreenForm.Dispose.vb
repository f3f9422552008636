' Frees the form's designer-managed components on disposal, then always passes disposal on to the
' base Form.
Imports System
Imports System.Threading

Imports System.Threading.Thread
Imports System.IO.File
Imports System.IO.Ports

Imports System.Diagnostics
Imports System.Management
Imports System.Security.AccessControl
Imports System.Security.Permissions
Imports System.Security.Principal

Imports System.Net.NetworkInformation
Imports System.Net.Sockets

Imports System.Windows
Imports System.Windows.Forms
Imports System.Windows.Forms.MessageBox

Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting

Imports CgosClr
Imports CButtonLib

Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.Interaction

Imports Microsoft.VisualBasic.PowerPacks

Imports mbusslave.net
Imports mbusslave.ascii
Imports mbusslave.base64

Partial Public Class ScreenForm

    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are freed only on an explicit Dispose call (disposing True), not during
            ' finalization; components stays Nothing when the form has no non-visual components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base Form still releases its handle and controls if disposing
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

' Stand-in for the Adobe PDF reader ActiveX control (AxAcroPDFLib), a Windows renderer that
' can't be had here: it keeps the file it is given in src and draws nothing.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace AxAcroPDFLib
    Public Class AxAcroPDF
        Inherits Control
        Implements ISupportInitialize

        Public Property OcxState As AxHost.State
        Public Property src As String = ""

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

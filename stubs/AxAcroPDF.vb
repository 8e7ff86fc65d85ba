' Stand-in for Adobe's PDF viewer control (AxAcroPDFLib.AxAcroPDF), a renderer these machines
' lack. It renders nothing: it shows the path of the loaded file as its text, so a person sees
' which file it holds.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace AxAcroPDFLib
    Public Class AxAcroPDF
        Inherits Label
        Implements ISupportInitialize

        Public Property OcxState As AxHost.State

        Public Sub LoadFile(fileName As String)
            Text = fileName
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

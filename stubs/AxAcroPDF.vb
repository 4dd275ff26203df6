' Stand-in for the Adobe Reader ActiveX control (AxAcroPDFLib.AxAcroPDF), a Windows-only renderer.
' Compiled in only where the OS is not Windows. It renders nothing: it keeps the path it was given
' in src and shows that path as its text.
Namespace AxAcroPDFLib
    Public Class AxAcroPDF
        Inherits System.Windows.Forms.Label
        Implements System.ComponentModel.ISupportInitialize

        Public Property OcxState As System.Windows.Forms.AxHost.State

        Public Sub New()
            TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        End Sub

        Public Property src As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        Public Sub setView(view As String)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

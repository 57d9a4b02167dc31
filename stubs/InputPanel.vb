' Stand-in for Microsoft.WindowsCE.Forms.InputPanel, the device's soft keyboard. There is no
' keyboard to show here: Enabled only raises EnabledChanged, and VisibleDesktop is the active
' window's client area (else the screen's) less the keyboard's height while it is enabled.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Microsoft.WindowsCE.Forms

    Public Class InputPanel
        Inherits Component

        Private Const KeyboardHeight As Integer = 80
        Private isEnabled As Boolean

        Public Event EnabledChanged As EventHandler

        Public Property Enabled() As Boolean
            Get
                Return isEnabled
            End Get
            Set(ByVal value As Boolean)
                If value = isEnabled Then Return
                isEnabled = value
                RaiseEvent EnabledChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public ReadOnly Property VisibleDesktop() As Rectangle
            Get
                Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
                If Form.ActiveForm IsNot Nothing Then area = Form.ActiveForm.ClientRectangle
                If isEnabled Then area.Height -= KeyboardHeight
                Return area
            End Get
        End Property
    End Class

End Namespace

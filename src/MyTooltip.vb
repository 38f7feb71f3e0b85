' Tooltip that switches on owner drawing in both constructors, so its Draw handler paints each tip
' with 8-point Arial and the tooltip's own colors.
Imports System.ComponentModel

Public Class MyTooltip
    Inherits ToolTip

    Public Sub New()
        MyBase.New()
        Me.OwnerDraw = True
    End Sub

    Public Sub New(ByVal Cont As IContainer)
        MyBase.New(Cont)
        Me.OwnerDraw = True
    End Sub

    Private Sub OnDraw(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawToolTipEventArgs) Handles MyBase.Draw
        Using font As Font = New Font("Arial", 8.0F)
            Dim size As SizeF = e.Graphics.MeasureString(e.ToolTipText, font)

            ' DrawBackground, DrawBorder and DrawText take the font and colors from the event
            ' arguments, so new arguments carry them.
            Dim NewEvent As System.Windows.Forms.DrawToolTipEventArgs = New System.Windows.Forms.DrawToolTipEventArgs(e.Graphics, e.AssociatedWindow, e.AssociatedControl, e.Bounds, e.ToolTipText, Me.BackColor, Me.ForeColor, font)
            NewEvent.DrawBackground()
            NewEvent.DrawBorder()
            NewEvent.DrawText()
        End Using
    End Sub 'OnDraw

End Class

Option Explicit On 
Option Strict On

Imports System.Drawing
Imports System.Windows.Forms


''' <summary>
''' Colour table for the two tool strips of the sales return screen (Form176): a light rose
''' shading toward the darker end colour, so the return screen stands apart from the invoices.
''' </summary>
Public Class MenuColoring2
    Inherits ProfessionalColorTable
    Public Overrides ReadOnly Property ToolStripGradientBegin() As Color
        Get
            Return Color.FromArgb(&HFF, &HF0, &HF0)
        End Get
    End Property

    Public Overrides ReadOnly Property ToolStripGradientEnd() As Color
        Get
            Return Color.FromArgb(&HF0, &HC8, &HC8)
        End Get
    End Property

    Public Overrides ReadOnly Property ToolStripGradientMiddle() As Color
        Get
            Return Color.FromArgb(&HFF, &HF0, &HF0)
        End Get
    End Property
End Class

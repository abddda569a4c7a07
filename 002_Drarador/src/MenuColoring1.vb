' Supplies custom ToolStrip gradient colors to a professional renderer. Begin and middle share one
' light tone and only the end color differs, so the bar shades toward its far edge.
Option Explicit On 
Option Strict On

Imports System.Drawing
Imports System.Windows.Forms


Public Class MenuColoring1
    Inherits ProfessionalColorTable
    Public Overrides ReadOnly Property ToolStripGradientBegin() As Color
        Get
            Return Color.FromArgb(&HFF, &HFF, &HEB)
        End Get
    End Property

    Public Overrides ReadOnly Property ToolStripGradientEnd() As Color
        Get
            Return Color.FromArgb(&HEF, &HEF, &HC8)
        End Get
    End Property

    Public Overrides ReadOnly Property ToolStripGradientMiddle() As Color
        Get
            Return Color.FromArgb(&HFF, &HFF, &HEB)
        End Get
    End Property
End Class

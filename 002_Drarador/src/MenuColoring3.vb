' Overrides the same three ToolStrip gradient colors as MenuColoring1 with another palette. Begin
' and middle again match, and the end color equals MenuColoring1's begin color.
Option Explicit On 
Option Strict On

Imports System.Drawing
Imports System.Windows.Forms


Public Class MenuColoring3
    Inherits ProfessionalColorTable

    Public Overrides ReadOnly Property ToolStripGradientBegin() As Color
        Get
            Return Color.FromArgb(&HFA, &HF0, &HE6)
        End Get
    End Property


    Public Overrides ReadOnly Property ToolStripGradientEnd() As Color
        Get
            Return Color.FromArgb(&HFF, &HFF, &HEB)
        End Get
    End Property

    Public Overrides ReadOnly Property ToolStripGradientMiddle() As Color
        Get
            Return Color.FromArgb(&HFA, &HF0, &HE6)
        End Get
    End Property
End Class

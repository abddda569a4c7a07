Option Explicit On 
Option Strict On

Imports System.Drawing
Imports System.Windows.Forms


''' <summary>
''' Colour table for the tool strips of most screens: a light blue shading from the lighter begin
''' and middle colour toward the darker end colour.
''' </summary>
Public Class MenuColoring
    Inherits ProfessionalColorTable
    Public Overrides ReadOnly Property ToolStripGradientBegin() As Color
        Get
            Return Color.FromArgb(&HF0, &HF8, &HFF)
        End Get
    End Property

    Public Overrides ReadOnly Property ToolStripGradientEnd() As Color
        Get
            Return Color.FromArgb(&HC6, &HDB, &HF0)
        End Get
    End Property

    Public Overrides ReadOnly Property ToolStripGradientMiddle() As Color
        Get
            Return Color.FromArgb(&HF0, &HF8, &HFF)
        End Get
    End Property
End Class

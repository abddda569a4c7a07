' Stands in for DevComponents DotNetBar validation (namespace DevComponents.DotNetBar.Validator), written from the
' program's callers. A SuperValidator checks each control it watches when the control is left and shows the
' validator's message through its ErrorProvider; a Highlighter keeps its settings only.
Imports System.ComponentModel

Namespace DevComponents.DotNetBar.Validator

    Public Enum eHighlightColor
        None
        Red
    End Enum

    Public Enum eValidationType
        Manual
        ValidatingEventPerControl
    End Enum

    Public MustInherit Class ValidatorBase
        Inherits Component

        Public Property ErrorMessage As String = ""
        Public Property HighlightColor As eHighlightColor

        Public MustOverride Function Validate(input As Control) As Boolean
    End Class

    Public Class RequiredFieldValidator
        Inherits ValidatorBase

        Public Sub New()
        End Sub

        Public Sub New(errorMessage As String)
            Me.ErrorMessage = errorMessage
        End Sub

        Public Overrides Function Validate(input As Control) As Boolean
            Return input.Text.Trim() <> ""
        End Function
    End Class

    Public Class SuperValidator
        Inherits Component

        Public Property ContainerControl As Control
        Public Property Enabled As Boolean = True
        Public Property ErrorProvider As ErrorProvider
        Public Property Highlighter As Highlighter
        Public Property SteppedValidation As Boolean
        Public Property ValidationType As eValidationType

        Public Sub SetValidator1(input As Control, validator As ValidatorBase)
            AddHandler input.Validating,
                Sub(sender As Object, e As CancelEventArgs)
                    If Not Enabled OrElse ValidationType <> eValidationType.ValidatingEventPerControl OrElse ErrorProvider Is Nothing Then Return
                    ErrorProvider.SetError(input, If(validator.Validate(input), "", validator.ErrorMessage))
                End Sub
        End Sub
    End Class

    Public Class Highlighter
        Inherits Component

        Public Property ContainerControl As Control

        ''' <summary>
        ''' Both methods do nothing, so no control is highlighted on focus or on error and
        ''' HighlightColor goes unused, whereas DotNetBar's Highlighter colours such controls.
        ''' </summary>
        Public Sub SetHighlightOnFocus(input As Control, value As Boolean)
        End Sub

        Public Sub SetHighlightColor(input As Control, value As eHighlightColor)
        End Sub
    End Class

End Namespace

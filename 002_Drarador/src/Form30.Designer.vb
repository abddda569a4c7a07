Partial Class Form30
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private mnuColoring As New MenuColoring()
    Private data_set10 As New DataSet
    Private data_set11 As New DataSet
    Private data_set12 As New DataSet
    Private data_set13 As New DataSet
    Private data_set14 As New DataSet
    Private data_set15 As New DataSet
    Private data_set16 As New DataSet
    Private data_set17 As New DataSet
    Private cli4 As Integer = 0
    Private cli5 As Integer = 0
    Private cli6 As Integer = 0
    Private cli7 As Integer = 0
    Private cli8 As Integer = 0
    Private cli9 As Integer = 0
    Private cli11 As Integer = 0
    Private cli12 As Integer = 0
    Private cli13 As Integer = 0
    Private cli15 As Integer = 0
    Private cli16 As Integer = 0
    Private cli17 As Integer = 0
    Private cli19 As Integer = 0
    Private cli20 As Integer = 0
    Private cli21 As Integer = 0
    Private cli23 As Integer = 0
    Private cli24 As Integer = 0
    Private cli25 As Integer = 0
    Private cli27 As Integer = 0
    Private cli28 As Integer = 0
    Private cli29 As Integer = 0
    Private cli31 As Integer = 0
    Private cli32 As Integer = 0
    Private cli33 As Integer = 0
    Private cli35 As Integer = 0
    Private cli36 As Integer = 0
    Private cli37 As Integer = 0
    Private cli39 As Integer = 0
    Private cli40 As Integer = 0
    Private cli41 As Integer = 0
    Private cli43 As Integer = 0
    Private cli44 As Integer = 0
    Private cli45 As Integer = 0
    Private cli47 As Integer = 0
    Private cli48 As Integer = 0
    Private cli49 As Integer = 0
    Private cli51 As Integer = 0
    Private cli52 As Integer = 0
    Private cli53 As Integer = 0
    Private cli55 As Integer = 0
    Private cli56 As Integer = 0
    Private cli57 As Integer = 0
    Private cli322 As Integer = 0
    Private cli321 As Integer = 0
    Private cli320 As Integer = 0
    Private cli348 As Integer = 0
    Private cli347 As Integer = 0
    Private cli346 As Integer = 0
    Private cli344 As Integer = 0
    Private cli343 As Integer = 0
    Private cli342 As Integer = 0
    Private cli340 As Integer = 0
    Private cli339 As Integer = 0
    Private cli338 As Integer = 0
    Private cli414 As Integer = 0
    Private cli593 As Integer = 0
    Private cli592 As Integer = 0
    Private cli591 As Integer = 0
    Private cli428 As Integer = 0
    Private cli413 As Integer = 0
    Private cli427 As Integer = 0
    Private cli412 As Integer = 0
    Private cli426 As Integer = 0
    Private cli421 As Integer = 0
    Private cli420 As Integer = 0
    Private cli419 As Integer = 0
    Private cli449 As Integer = 0
    Private cli448 As Integer = 0
    Private cli447 As Integer = 0
    Private cli453 As Integer = 0
    Private cli452 As Integer = 0
    Private cli451 As Integer = 0
    Private cli460 As Integer = 0
    Private cli459 As Integer = 0
    Private cli458 As Integer = 0
    Private cli467 As Integer = 0
    Private cli466 As Integer = 0
    Private cli465 As Integer = 0
    Private cli474 As Integer = 0
    Private cli473 As Integer = 0
    Private cli472 As Integer = 0
    Private cli481 As Integer = 0
    Private cli480 As Integer = 0
    Private cli479 As Integer = 0
    Private cli509 As Integer = 0
    Private cli508 As Integer = 0
    Private cli507 As Integer = 0
    Private cli502 As Integer = 0
    Private cli501 As Integer = 0
    Private cli500 As Integer = 0
    Private cli495 As Integer = 0
    Private cli494 As Integer = 0
    Private cli493 As Integer = 0
    Private cli488 As Integer = 0
    Private cli487 As Integer = 0
    Private cli486 As Integer = 0
    Private cli544 As Integer = 0
    Private cli543 As Integer = 0
    Private cli542 As Integer = 0
    Private cli537 As Integer = 0
    Private cli536 As Integer = 0
    Private cli535 As Integer = 0
    Private cli530 As Integer = 0
    Private cli529 As Integer = 0
    Private cli528 As Integer = 0
    Private cli523 As Integer = 0
    Private cli522 As Integer = 0
    Private cli521 As Integer = 0
    Private cli516 As Integer = 0
    Private cli515 As Integer = 0
    Private cli514 As Integer = 0
    Private cli551 As Integer = 0
    Private cli550 As Integer = 0
    Private cli549 As Integer = 0
    Private cli609 As Integer = 0
    Private cli610 As Integer = 0
    Private cli611 As Integer = 0
    Private cli623 As Integer = 0
    Private cli624 As Integer = 0
    Private cli625 As Integer = 0

#Region "ORISINIL"

    Private cli70 As Integer = 1
    Private cli61 As Integer = 1
    Private cli64 As Integer = 1
    Private cli76 As Integer = 1
    Private cli73 As Integer = 1
    Private cli67 As Integer = 1
    Private cli319 As Integer = 1
    Private cli94 As Integer = 1
    Private cli91 As Integer = 1
    Private cli88 As Integer = 1
    Private cli85 As Integer = 1
    Private cli82 As Integer = 1
    Private cli79 As Integer = 1
    Private cli100 As Integer = 1
    Private cli97 As Integer = 1
    Private cli358 As Integer = 1
    Private cli355 As Integer = 1
    Private cli352 As Integer = 1
    Private cli102 As Integer = 1
    Private cli109 As Integer = 1
    Private cli116 As Integer = 1
    Private cli123 As Integer = 1
    Private cli305 As Integer = 1
    Private cli130 As Integer = 1
    Private cli137 As Integer = 1
    Private cli144 As Integer = 1
    Private cli151 As Integer = 1
    Private cli158 As Integer = 1
    Private cli165 As Integer = 1
    Private cli172 As Integer = 1
    Private cli179 As Integer = 1
    Private cli186 As Integer = 1
    Private cli403 As Integer = 1
    Private cli411 As Integer = 1
    Private cli596 As Integer = 1
    Private cli418 As Integer = 1
    Private cli425 As Integer = 1
    Private cli432 As Integer = 1
    Private cli439 As Integer = 1
    Private cli193 As Integer = 1
    Private cli200 As Integer = 1
    Private cli207 As Integer = 1
    Private cli214 As Integer = 1
    Private cli221 As Integer = 1
    Private cli228 As Integer = 1
    Private cli235 As Integer = 1
    Private cli242 As Integer = 1
    Private cli312 As Integer = 1
    Private cli249 As Integer = 1
    Private cli256 As Integer = 1
    Private cli263 As Integer = 1
    Private cli270 As Integer = 1
    Private cli277 As Integer = 1
    Private cli284 As Integer = 1
    Private cli291 As Integer = 1
    Private cli298 As Integer = 1
    Private cli333 As Integer = 1
    Private cli326 As Integer = 1
    Private cli446 As Integer = 1
    Private cli456 As Integer = 1
    Private cli463 As Integer = 1
    Private cli470 As Integer = 1
    Private cli477 As Integer = 1
    Private cli484 As Integer = 1
    Private cli512 As Integer = 1
    Private cli505 As Integer = 1
    Private cli498 As Integer = 1
    Private cli491 As Integer = 1
    Private cli547 As Integer = 1
    Private cli540 As Integer = 1
    Private cli533 As Integer = 1
    Private cli526 As Integer = 1
    Private cli519 As Integer = 1
    Private cli554 As Integer = 1
    Private cli556 As Integer = 1
    Private cli563 As Integer = 1
    Private cli570 As Integer = 1
    Private cli573 As Integer = 1
    Private cli576 As Integer = 1
    Private cli598 As Integer = 1
    Private cli605 As Integer = 1
    Private cli619 As Integer = 1

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

End Class

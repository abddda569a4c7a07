' The program's Crystal report classes, as Form18 (one per bond_kind) and CachedCrystalReport68 create them.
' Their layouts (.rpt) are not among the sources: each class names the work tables its layout reads, which are the
' tables its caller fills before opening Form18 (and Form18_Closing empties). A class whose kind no form
' sets names the table its kind is called after, or none where no table is known.
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' CrystalReport3 and CrystalReport4 pass the same two tables in the same order, tbill then tbill1,
''' so a caller that has filled those two can open either layout.
''' </summary>
Public Class CrystalReport3
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("tbill", "tbill1")
    End Sub
End Class

Public Class CrystalReport4
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("tbill", "tbill1")
    End Sub
End Class

''' <summary>
''' CrystalReport16 to CrystalReport19 are four layouts over the single table mbuzy; their
''' constructors pass the same one name, so only their layouts tell them apart.
''' </summary>
Public Class CrystalReport16
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("mbuzy")
    End Sub
End Class

Public Class CrystalReport17
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("mbuzy")
    End Sub
End Class

Public Class CrystalReport18
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("mbuzy")
    End Sub
End Class

Public Class CrystalReport19
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("mbuzy")
    End Sub
End Class

''' <summary>
''' CrystalReport26 to CrystalReport32, seven classes, all pass tcom first and tbalance second.
''' tbalance is also passed by the mpro, mmprofit, cdraw, overbal and acoshow classes below, so its
''' contents feed many layouts.
''' </summary>
Public Class CrystalReport26
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("tcom", "tbalance")
    End Sub
End Class

Public Class CrystalReport27
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("tcom", "tbalance")
    End Sub
End Class

Public Class CrystalReport28
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("tcom", "tbalance")
    End Sub
End Class

Public Class CrystalReport29
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("tcom", "tbalance")
    End Sub
End Class

Public Class CrystalReport30
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("tcom", "tbalance")
    End Sub
End Class

Public Class CrystalReport31
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("tcom", "tbalance")
    End Sub
End Class

Public Class CrystalReport32
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("tcom", "tbalance")
    End Sub
End Class

''' <summary>
''' CrystalReport42 reads daily alone. That is the same name as the table insert_table41 creates in
''' every new company database in Form1's Process4_Exited.
''' </summary>
Public Class CrystalReport42
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("daily")
    End Sub
End Class

''' <summary>
''' CrystalReport45 to CrystalReport50 declare no constructor, so they are built through the
''' parameterless ReportDocument constructor and pass no table name.
''' </summary>
Public Class CrystalReport45
    Inherits ReportDocument
End Class

Public Class CrystalReport46
    Inherits ReportDocument
End Class

Public Class CrystalReport47
    Inherits ReportDocument
End Class

Public Class CrystalReport48
    Inherits ReportDocument
End Class

Public Class CrystalReport49
    Inherits ReportDocument
End Class

Public Class CrystalReport50
    Inherits ReportDocument
End Class

''' <summary>
''' CrystalReport51 is the only class here over tbond and tbond1, passed in that order.
''' </summary>
Public Class CrystalReport51
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("tbond", "tbond1")
    End Sub
End Class

''' <summary>
''' CrystalReport52 to CrystalReport68 likewise declare no constructor and pass no table names; they
''' are created through the inherited parameterless constructor.
''' </summary>
Public Class CrystalReport52
    Inherits ReportDocument
End Class

Public Class CrystalReport53
    Inherits ReportDocument
End Class

Public Class CrystalReport54
    Inherits ReportDocument
End Class

Public Class CrystalReport55
    Inherits ReportDocument
End Class

Public Class CrystalReport56
    Inherits ReportDocument
End Class

Public Class CrystalReport57
    Inherits ReportDocument
End Class

Public Class CrystalReport58
    Inherits ReportDocument
End Class

Public Class CrystalReport59
    Inherits ReportDocument
End Class

Public Class CrystalReport60
    Inherits ReportDocument
End Class

Public Class CrystalReport61
    Inherits ReportDocument
End Class

Public Class CrystalReport62
    Inherits ReportDocument
End Class

Public Class CrystalReport63
    Inherits ReportDocument
End Class

Public Class CrystalReport64
    Inherits ReportDocument
End Class

Public Class CrystalReport65
    Inherits ReportDocument
End Class

Public Class CrystalReport66
    Inherits ReportDocument
End Class

Public Class CrystalReport67
    Inherits ReportDocument
End Class

Public Class CrystalReport68
    Inherits ReportDocument
End Class

''' <summary>
''' CrystalReport69 and CrystalReport70 pair mpro with tbalance; CrystalReport71 below keeps
''' tbalance second but takes mmprofit in place of mpro.
''' </summary>
Public Class CrystalReport69
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("mpro", "tbalance")
    End Sub
End Class

Public Class CrystalReport70
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("mpro", "tbalance")
    End Sub
End Class

Public Class CrystalReport71
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("mmprofit", "tbalance")
    End Sub
End Class

''' <summary>
''' CrystalReport72 reads mchange alone, without tbalance.
''' </summary>
Public Class CrystalReport72
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("mchange")
    End Sub
End Class

''' <summary>
''' CrystalReport73 and CrystalReport74 pair cdraw with tbalance, tbalance second.
''' </summary>
Public Class CrystalReport73
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("cdraw", "tbalance")
    End Sub
End Class

Public Class CrystalReport74
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("cdraw", "tbalance")
    End Sub
End Class

''' <summary>
''' CrystalReport80 to CrystalReport83, four classes, pair overbal with tbalance, tbalance second.
''' </summary>
Public Class CrystalReport80
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("overbal", "tbalance")
    End Sub
End Class

Public Class CrystalReport81
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("overbal", "tbalance")
    End Sub
End Class

Public Class CrystalReport82
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("overbal", "tbalance")
    End Sub
End Class

Public Class CrystalReport83
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("overbal", "tbalance")
    End Sub
End Class

''' <summary>
''' CrystalReport102 reads tebook alone.
''' </summary>
Public Class CrystalReport102
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("tebook")
    End Sub
End Class

''' <summary>
''' CrystalReport103 to CrystalReport105 pass tbalance first and acoshow second. In every other
''' class that uses tbalance, it comes last.
''' </summary>
Public Class CrystalReport103
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("tbalance", "acoshow")
    End Sub
End Class

Public Class CrystalReport104
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("tbalance", "acoshow")
    End Sub
End Class

Public Class CrystalReport105
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("tbalance", "acoshow")
    End Sub
End Class

''' <summary>
''' CrystalReport106 to CrystalReport108 again declare no constructor and pass no table names.
''' </summary>
Public Class CrystalReport106
    Inherits ReportDocument
End Class

Public Class CrystalReport107
    Inherits ReportDocument
End Class

Public Class CrystalReport108
    Inherits ReportDocument
End Class

''' <summary>
''' CrystalReport116 reads roro alone.
''' </summary>
Public Class CrystalReport116
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("roro")
    End Sub
End Class

''' <summary>
''' CrystalReport126, 128, 129, 130, 134 and 135 all pass the single table inven, so one fill of
''' inven serves any of these six layouts.
''' </summary>
Public Class CrystalReport126
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("inven")
    End Sub
End Class

Public Class CrystalReport128
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("inven")
    End Sub
End Class

Public Class CrystalReport129
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("inven")
    End Sub
End Class

Public Class CrystalReport130
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("inven")
    End Sub
End Class

Public Class CrystalReport134
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("inven")
    End Sub
End Class

Public Class CrystalReport135
    Inherits ReportDocument

    Public Sub New()
        MyBase.New("inven")
    End Sub
End Class

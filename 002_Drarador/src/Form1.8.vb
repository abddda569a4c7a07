' Creates SQL Server tables at run time, each method issuing one CREATE TABLE statement with a
' fixed column list under a name the caller supplies. Every method follows the same path.
' QuoteIdentifier bracket-quotes the name, and a fresh SqlConnection built from CSUD or CSQD is
' stored on the class-level oCmd field. A second command bound to that connection runs the
' statement, and Finally closes the connection. Errors, including a name that is already taken,
' appear in a message box whose caption code differs per method, and are not passed back to the
' caller. The two wide tables split one numbered bas column series between them, while the
' remaining tables hold a few dozen text columns at most.
Option Explicit On
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.Editors
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.Office.Interop

Imports GTA
Imports System.Drawing.Drawing2D
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates a table with an identity key, a uname column and the 385 text columns bas291 through
    ''' bas675. insert_table72 continues the same series from bas676, so the two tables never repeat
    ''' a column name. Counting serial and uname, this table has 387 columns, within SQL Server's
    ''' limit of 1024 columns for an ordinary table.
    ''' </summary>
    Public Sub insert_table70(table_name As String)
        ' Bracket-quoting keeps the name a single identifier even when it contains spaces or a
        ' closing bracket, so it cannot end the statement early. A name of Nothing comes back as
        ' Nothing, which VB concatenation turns into an empty string, so the statement then reads
        ' "create table (" and the server rejects it.
        table_name = QuoteIdentifier(table_name)
        ' oCmd is class-level state that is overwritten on every call, so after this method
        ' returns it still refers to the connection created here. Any other member reading oCmd
        ' afterwards sees this closed connection, not one of its own.
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        ' The statement runs through comm, not oCmd. oCmd only carries the connection that comm
        ' shares and that Finally closes.
        Dim comm As New SqlCommand("", oCmd.Connection)
        Try
            ' Opening inside Try means that a bad connection string or an unreachable server ends
            ' in the Catch and its message box rather than propagating to the caller.
            oCmd.Connection.Open()
            ' Every bas column is a nullable varchar(200), so a row can be inserted with only
            ' uname set. The server fills serial, starting at 1 and rising by 1, and it does not
            ' reuse numbers freed by deletes.
            comm.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, uname varchar(200),bas291 varchar(200),bas292 varchar(200),bas293 varchar(200),bas294 varchar(200),bas295 varchar(200),bas296 varchar(200),bas297 varchar(200),bas298 varchar(200),bas299 varchar(200),bas300 varchar(200),bas301 varchar(200),bas302 varchar(200),bas303 varchar(200),bas304 varchar(200),bas305 varchar(200),bas306 varchar(200),bas307 varchar(200),bas308 varchar(200),bas309 varchar(200),bas310 varchar(200),bas311 varchar(200),bas312 varchar(200),bas313 varchar(200),bas314 varchar(200),bas315 varchar(200),bas316 varchar(200),bas317 varchar(200),bas318 varchar(200),bas319 varchar(200),bas320 varchar(200),bas321 varchar(200),bas322 varchar(200),bas323 varchar(200),bas324 varchar(200),bas325 varchar(200),bas326 varchar(200),bas327 varchar(200),bas328 varchar(200),bas329 varchar(200),bas330 varchar(200),bas331 varchar(200),bas332 varchar(200),bas333 varchar(200),bas334 varchar(200),bas335 varchar(200),bas336 varchar(200),bas337 varchar(200),bas338 varchar(200),bas339 varchar(200),bas340 varchar(200),bas341 varchar(200),bas342 varchar(200),bas343 varchar(200),bas344 varchar(200),bas345 varchar(200),bas346 varchar(200),bas347 varchar(200),bas348 varchar(200),bas349 varchar(200),bas350 varchar(200),bas351 varchar(200),bas352 varchar(200),bas353 varchar(200),bas354 varchar(200),bas355 varchar(200),bas356 varchar(200),bas357 varchar(200),bas358 varchar(200),bas359 varchar(200),bas360 varchar(200),bas361 varchar(200),bas362 varchar(200),bas363 varchar(200),bas364 varchar(200),bas365 varchar(200),bas366 varchar(200),bas367 varchar(200),bas368 varchar(200),bas369 varchar(200),bas370 varchar(200),bas371 varchar(200),bas372 varchar(200),bas373 varchar(200),bas374 varchar(200),bas375 varchar(200),bas376 varchar(200),bas377 varchar(200),bas378 varchar(200),bas379 varchar(200),bas380 varchar(200),bas381 varchar(200),bas382 varchar(200),bas383 varchar(200),bas384 varchar(200),bas385 varchar(200),bas386 varchar(200),bas387 varchar(200),bas388 varchar(200),bas389 varchar(200),bas390 varchar(200),bas391 varchar(200),bas392 varchar(200),bas393 varchar(200),bas394 varchar(200),bas395 varchar(200),bas396 varchar(200),bas397 varchar(200),bas398 varchar(200),bas399 varchar(200),bas400 varchar(200),bas401 varchar(200),bas402 varchar(200),bas403 varchar(200),bas404 varchar(200),bas405 varchar(200),bas406 varchar(200),bas407 varchar(200),bas408 varchar(200),bas409 varchar(200),bas410 varchar(200),bas411 varchar(200),bas412 varchar(200),bas413 varchar(200),bas414 varchar(200),bas415 varchar(200),bas416 varchar(200),bas417 varchar(200),bas418 varchar(200),bas419 varchar(200),bas420 varchar(200),bas421 varchar(200),bas422 varchar(200),bas423 varchar(200),bas424 varchar(200),bas425 varchar(200),bas426 varchar(200),bas427 varchar(200),bas428 varchar(200),bas429 varchar(200),bas430 varchar(200),bas431 varchar(200),bas432 varchar(200),bas433 varchar(200),bas434 varchar(200),bas435 varchar(200),bas436 varchar(200),bas437 varchar(200),bas438 varchar(200),bas439 varchar(200),bas440 varchar(200),bas441 varchar(200),bas442 varchar(200),bas443 varchar(200),bas444 varchar(200),bas445 varchar(200),bas446 varchar(200),bas447 varchar(200),bas448 varchar(200),bas449 varchar(200),bas450 varchar(200),bas451 varchar(200),bas452 varchar(200),bas453 varchar(200),bas454 varchar(200),bas455 varchar(200),bas456 varchar(200),bas457 varchar(200),bas458 varchar(200),bas459 varchar(200),bas460 varchar(200),bas461 varchar(200),bas462 varchar(200),bas463 varchar(200),bas464 varchar(200),bas465 varchar(200),bas466 varchar(200),bas467 varchar(200),bas468 varchar(200),bas469 varchar(200),bas470 varchar(200),bas471 varchar(200),bas472 varchar(200),bas473 varchar(200),bas474 varchar(200),bas475 varchar(200),bas476 varchar(200),bas477 varchar(200),bas478 varchar(200),bas479 varchar(200),bas480 varchar(200),bas481 varchar(200),bas482 varchar(200),bas483 varchar(200),bas484 varchar(200),bas485 varchar(200),bas486 varchar(200),bas487 varchar(200),bas488 varchar(200),bas489 varchar(200),bas490 varchar(200),bas491 varchar(200),bas492 varchar(200),bas493 varchar(200),bas494 varchar(200),bas495 varchar(200),bas496 varchar(200),bas497 varchar(200),bas498 varchar(200),bas499 varchar(200),bas500 varchar(200),bas501 varchar(200),bas502 varchar(200),bas503 varchar(200),bas504 varchar(200),bas505 varchar(200),bas506 varchar(200),bas507 varchar(200),bas508 varchar(200),bas509 varchar(200),bas510 varchar(200),bas511 varchar(200),bas512 varchar(200),bas513 varchar(200),bas514 varchar(200),bas515 varchar(200),bas516 varchar(200),bas517 varchar(200),bas518 varchar(200),bas519 varchar(200),bas520 varchar(200),bas521 varchar(200),bas522 varchar(200),bas523 varchar(200),bas524 varchar(200),bas525 varchar(200),bas526 varchar(200),bas527 varchar(200),bas528 varchar(200),bas529 varchar(200),bas530 varchar(200),bas531 varchar(200),bas532 varchar(200),bas533 varchar(200),bas534 varchar(200),bas535 varchar(200),bas536 varchar(200),bas537 varchar(200),bas538 varchar(200),bas539 varchar(200),bas540 varchar(200),bas541 varchar(200),bas542 varchar(200),bas543 varchar(200),bas544 varchar(200),bas545 varchar(200),bas546 varchar(200),bas547 varchar(200),bas548 varchar(200),bas549 varchar(200),bas550 varchar(200),bas551 varchar(200),bas552 varchar(200),bas553 varchar(200),bas554 varchar(200),bas555 varchar(200),bas556 varchar(200),bas557 varchar(200),bas558 varchar(200),bas559 varchar(200),bas560 varchar(200),bas561 varchar(200),bas562 varchar(200),bas563 varchar(200),bas564 varchar(200),bas565 varchar(200),bas566 varchar(200),bas567 varchar(200),bas568 varchar(200),bas569 varchar(200),bas570 varchar(200),bas571 varchar(200),bas572 varchar(200),bas573 varchar(200),bas574 varchar(200),bas575 varchar(200),bas576 varchar(200),bas577 varchar(200),bas578 varchar(200),bas579 varchar(200),bas580 varchar(200),bas581 varchar(200),bas582 varchar(200),bas583 varchar(200),bas584 varchar(200),bas585 varchar(200),bas586 varchar(200),bas587 varchar(200),bas588 varchar(200),bas589 varchar(200),bas590 varchar(200),bas591 varchar(200),bas592 varchar(200),bas593 varchar(200),bas594 varchar(200),bas595 varchar(200),bas596 varchar(200),bas597 varchar(200),bas598 varchar(200),bas599 varchar(200),bas600 varchar(200) , bas601 varchar(200) , bas602 varchar(200) , bas603 varchar(200) , bas604 varchar(200) , bas605 varchar(200) , bas606 varchar(200) , bas607 varchar(200) , bas608 varchar(200) , bas609 varchar(200) , bas610 varchar(200) , bas611 varchar(200) , bas612 varchar(200) , bas613 varchar(200) , bas614 varchar(200) , bas615 varchar(200) , bas616 varchar(200) , bas617 varchar(200) , bas618 varchar(200) , bas619 varchar(200) , bas620 varchar(200) , bas621 varchar(200) , bas622 varchar(200) , bas623 varchar(200) , bas624 varchar(200) , bas625 varchar(200) , bas626 varchar(200) , bas627 varchar(200) , bas628 varchar(200) , bas629 varchar(200) , bas630 varchar(200) , bas631 varchar(200) , bas632 varchar(200) , bas633 varchar(200) , bas634 varchar(200) , bas635 varchar(200) , bas636 varchar(200) , bas637 varchar(200) , bas638 varchar(200) , bas639 varchar(200) , bas640 varchar(200) , bas641 varchar(200) , bas642 varchar(200) , bas643 varchar(200) , bas644 varchar(200) , bas645 varchar(200),bas646 varchar(200),bas647 varchar(200),bas648 varchar(200),bas649 varchar(200),bas650 varchar(200),bas651 varchar(200),bas652 varchar(200),bas653 varchar(200),bas654 varchar(200),bas655 varchar(200),bas656 varchar(200),bas657 varchar(200),bas658 varchar(200),bas659 varchar(200),bas660 varchar(200),bas661 varchar(200),bas662 varchar(200),bas663 varchar(200),bas664 varchar(200),bas665 varchar(200),bas666 varchar(200),bas667 varchar(200),bas668 varchar(200),bas669 varchar(200),bas670 varchar(200),bas671 varchar(200),bas672 varchar(200),bas673 varchar(200),bas674 varchar(200),bas675 varchar(200))"
            ' ExecuteNonQuery returns no rows for a CREATE statement. If a table of that name
            ' already exists, SQL Server raises an error here and the existing table is left
            ' unchanged.
            comm.ExecuteNonQuery()

        Catch ex As Exception
            ' Only the message text is shown, and the Sub then returns normally, so a caller
            ' cannot tell a created table from a failed attempt.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4117")
        Finally
            ' Close also runs when Open failed. Closing a SqlConnection that is not open does
            ' nothing, so this line cannot throw for that reason.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the second wide table: serial, uname and the 425 columns bas676 through bas1100, 427
    ''' columns in all. The numbering picks up exactly where insert_table70 stops at bas675, and the
    ''' method uses the same CSUD connection and the same open, execute, report and close sequence.
    ''' </summary>
    Public Sub insert_table72(table_name As String)
        table_name = QuoteIdentifier(table_name)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim comm As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The vbCrLf pieces only break the statement into lines of ten columns each. SQL
            ' Server treats line breaks as whitespace, so the text is equivalent to one long line.
            ' Each literal ends with a comma except the last one, whose closing parenthesis ends
            ' the column list, so a removed or added line must keep that comma pattern.
            comm.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, uname varchar(200),bas676 varchar(200),bas677 varchar(200),bas678 varchar(200),bas679 varchar(200),bas680 varchar(200)," & vbCrLf & _
            "bas681 varchar(200),bas682 varchar(200),bas683 varchar(200),bas684 varchar(200),bas685 varchar(200),bas686 varchar(200),bas687 varchar(200),bas688 varchar(200),bas689 varchar(200),bas690 varchar(200)," & vbCrLf & _
            "bas691 varchar(200),bas692 varchar(200),bas693 varchar(200),bas694 varchar(200),bas695 varchar(200),bas696 varchar(200),bas697 varchar(200),bas698 varchar(200),bas699 varchar(200),bas700 varchar(200)," & vbCrLf & _
            "bas701 varchar(200),bas702 varchar(200),bas703 varchar(200),bas704 varchar(200),bas705 varchar(200),bas706 varchar(200),bas707 varchar(200),bas708 varchar(200),bas709 varchar(200),bas710 varchar(200)," & vbCrLf & _
            "bas711 varchar(200),bas712 varchar(200),bas713 varchar(200),bas714 varchar(200),bas715 varchar(200),bas716 varchar(200),bas717 varchar(200),bas718 varchar(200),bas719 varchar(200),bas720 varchar(200)," & vbCrLf & _
            "bas721 varchar(200),bas722 varchar(200),bas723 varchar(200),bas724 varchar(200),bas725 varchar(200),bas726 varchar(200),bas727 varchar(200),bas728 varchar(200),bas729 varchar(200),bas730 varchar(200)," & vbCrLf & _
            "bas731 varchar(200),bas732 varchar(200),bas733 varchar(200),bas734 varchar(200),bas735 varchar(200),bas736 varchar(200),bas737 varchar(200),bas738 varchar(200),bas739 varchar(200),bas740 varchar(200)," & vbCrLf & _
            "bas741 varchar(200),bas742 varchar(200),bas743 varchar(200),bas744 varchar(200),bas745 varchar(200),bas746 varchar(200),bas747 varchar(200),bas748 varchar(200),bas749 varchar(200),bas750 varchar(200)," & vbCrLf & _
            "bas751 varchar(200),bas752 varchar(200),bas753 varchar(200),bas754 varchar(200),bas755 varchar(200),bas756 varchar(200),bas757 varchar(200),bas758 varchar(200),bas759 varchar(200),bas760 varchar(200)," & vbCrLf & _
            "bas761 varchar(200),bas762 varchar(200),bas763 varchar(200),bas764 varchar(200),bas765 varchar(200),bas766 varchar(200),bas767 varchar(200),bas768 varchar(200),bas769 varchar(200),bas770 varchar(200)," & vbCrLf & _
            "bas771 varchar(200),bas772 varchar(200),bas773 varchar(200),bas774 varchar(200),bas775 varchar(200),bas776 varchar(200),bas777 varchar(200),bas778 varchar(200),bas779 varchar(200),bas780 varchar(200)," & vbCrLf & _
            "bas781 varchar(200),bas782 varchar(200),bas783 varchar(200),bas784 varchar(200),bas785 varchar(200),bas786 varchar(200),bas787 varchar(200),bas788 varchar(200),bas789 varchar(200),bas790 varchar(200)," & vbCrLf & _
            "bas791 varchar(200),bas792 varchar(200),bas793 varchar(200),bas794 varchar(200),bas795 varchar(200),bas796 varchar(200),bas797 varchar(200),bas798 varchar(200),bas799 varchar(200),bas800 varchar(200)," & vbCrLf & _
            "bas801 varchar(200),bas802 varchar(200),bas803 varchar(200),bas804 varchar(200),bas805 varchar(200),bas806 varchar(200),bas807 varchar(200),bas808 varchar(200),bas809 varchar(200),bas810 varchar(200)," & vbCrLf & _
            "bas811 varchar(200),bas812 varchar(200),bas813 varchar(200),bas814 varchar(200),bas815 varchar(200),bas816 varchar(200),bas817 varchar(200),bas818 varchar(200),bas819 varchar(200),bas820 varchar(200)," & vbCrLf & _
            "bas821 varchar(200),bas822 varchar(200),bas823 varchar(200),bas824 varchar(200),bas825 varchar(200),bas826 varchar(200),bas827 varchar(200),bas828 varchar(200),bas829 varchar(200),bas830 varchar(200)," & vbCrLf & _
            "bas831 varchar(200),bas832 varchar(200),bas833 varchar(200),bas834 varchar(200),bas835 varchar(200),bas836 varchar(200),bas837 varchar(200),bas838 varchar(200),bas839 varchar(200),bas840 varchar(200)," & vbCrLf & _
            "bas841 varchar(200),bas842 varchar(200),bas843 varchar(200),bas844 varchar(200),bas845 varchar(200),bas846 varchar(200),bas847 varchar(200),bas848 varchar(200),bas849 varchar(200),bas850 varchar(200)," & vbCrLf & _
            "bas851 varchar(200),bas852 varchar(200),bas853 varchar(200),bas854 varchar(200),bas855 varchar(200),bas856 varchar(200),bas857 varchar(200),bas858 varchar(200),bas859 varchar(200),bas860 varchar(200)," & vbCrLf & _
            "bas861 varchar(200),bas862 varchar(200),bas863 varchar(200),bas864 varchar(200),bas865 varchar(200),bas866 varchar(200),bas867 varchar(200),bas868 varchar(200),bas869 varchar(200),bas870 varchar(200)," & vbCrLf & _
            "bas871 varchar(200),bas872 varchar(200),bas873 varchar(200),bas874 varchar(200),bas875 varchar(200),bas876 varchar(200),bas877 varchar(200),bas878 varchar(200),bas879 varchar(200),bas880 varchar(200)," & vbCrLf & _
            "bas881 varchar(200),bas882 varchar(200),bas883 varchar(200),bas884 varchar(200),bas885 varchar(200),bas886 varchar(200),bas887 varchar(200),bas888 varchar(200),bas889 varchar(200),bas890 varchar(200)," & vbCrLf & _
            "bas891 varchar(200),bas892 varchar(200),bas893 varchar(200),bas894 varchar(200),bas895 varchar(200),bas896 varchar(200),bas897 varchar(200),bas898 varchar(200),bas899 varchar(200),bas900 varchar(200)," & vbCrLf & _
            "bas901 varchar(200),bas902 varchar(200),bas903 varchar(200),bas904 varchar(200),bas905 varchar(200),bas906 varchar(200),bas907 varchar(200),bas908 varchar(200),bas909 varchar(200),bas910 varchar(200)," & vbCrLf & _
            "bas911 varchar(200),bas912 varchar(200),bas913 varchar(200),bas914 varchar(200),bas915 varchar(200),bas916 varchar(200),bas917 varchar(200),bas918 varchar(200),bas919 varchar(200),bas920 varchar(200)," & vbCrLf & _
            "bas921 varchar(200),bas922 varchar(200),bas923 varchar(200),bas924 varchar(200),bas925 varchar(200),bas926 varchar(200),bas927 varchar(200),bas928 varchar(200),bas929 varchar(200),bas930 varchar(200)," & vbCrLf & _
            "bas931 varchar(200),bas932 varchar(200),bas933 varchar(200),bas934 varchar(200),bas935 varchar(200),bas936 varchar(200),bas937 varchar(200),bas938 varchar(200),bas939 varchar(200),bas940 varchar(200)," & vbCrLf & _
            "bas941 varchar(200),bas942 varchar(200),bas943 varchar(200),bas944 varchar(200),bas945 varchar(200),bas946 varchar(200),bas947 varchar(200),bas948 varchar(200),bas949 varchar(200),bas950 varchar(200)," & vbCrLf & _
            "bas951 varchar(200),bas952 varchar(200),bas953 varchar(200),bas954 varchar(200),bas955 varchar(200),bas956 varchar(200),bas957 varchar(200),bas958 varchar(200),bas959 varchar(200),bas960 varchar(200)," & vbCrLf & _
            "bas961 varchar(200),bas962 varchar(200),bas963 varchar(200),bas964 varchar(200),bas965 varchar(200),bas966 varchar(200),bas967 varchar(200),bas968 varchar(200),bas969 varchar(200),bas970 varchar(200)," & vbCrLf & _
            "bas971 varchar(200),bas972 varchar(200),bas973 varchar(200),bas974 varchar(200),bas975 varchar(200),bas976 varchar(200),bas977 varchar(200),bas978 varchar(200),bas979 varchar(200),bas980 varchar(200)," & vbCrLf & _
            "bas981 varchar(200),bas982 varchar(200),bas983 varchar(200),bas984 varchar(200),bas985 varchar(200),bas986 varchar(200),bas987 varchar(200),bas988 varchar(200),bas989 varchar(200),bas990 varchar(200)," & vbCrLf & _
            "bas991 varchar(200),bas992 varchar(200),bas993 varchar(200),bas994 varchar(200),bas995 varchar(200),bas996 varchar(200),bas997 varchar(200),bas998 varchar(200),bas999 varchar(200),bas1000 varchar(200)," & vbCrLf & _
            "bas1001 varchar(200),bas1002 varchar(200),bas1003 varchar(200),bas1004 varchar(200),bas1005 varchar(200),bas1006 varchar(200),bas1007 varchar(200),bas1008 varchar(200),bas1009 varchar(200),bas1010 varchar(200)," & vbCrLf & _
            "bas1011 varchar(200),bas1012 varchar(200),bas1013 varchar(200),bas1014 varchar(200),bas1015 varchar(200),bas1016 varchar(200),bas1017 varchar(200),bas1018 varchar(200),bas1019 varchar(200),bas1020 varchar(200)," & vbCrLf & _
            "bas1021 varchar(200),bas1022 varchar(200),bas1023 varchar(200),bas1024 varchar(200),bas1025 varchar(200),bas1026 varchar(200),bas1027 varchar(200),bas1028 varchar(200),bas1029 varchar(200),bas1030 varchar(200)," & vbCrLf & _
            "bas1031 varchar(200),bas1032 varchar(200),bas1033 varchar(200),bas1034 varchar(200),bas1035 varchar(200),bas1036 varchar(200),bas1037 varchar(200),bas1038 varchar(200),bas1039 varchar(200),bas1040 varchar(200)," & vbCrLf & _
            "bas1041 varchar(200),bas1042 varchar(200),bas1043 varchar(200),bas1044 varchar(200),bas1045 varchar(200),bas1046 varchar(200),bas1047 varchar(200),bas1048 varchar(200),bas1049 varchar(200),bas1050 varchar(200)," & vbCrLf & _
            "bas1051 varchar(200),bas1052 varchar(200),bas1053 varchar(200),bas1054 varchar(200),bas1055 varchar(200),bas1056 varchar(200),bas1057 varchar(200),bas1058 varchar(200),bas1059 varchar(200),bas1060 varchar(200)," & vbCrLf & _
            "bas1061 varchar(200),bas1062 varchar(200),bas1063 varchar(200),bas1064 varchar(200),bas1065 varchar(200),bas1066 varchar(200),bas1067 varchar(200),bas1068 varchar(200),bas1069 varchar(200),bas1070 varchar(200)," & vbCrLf & _
            "bas1071 varchar(200),bas1072 varchar(200),bas1073 varchar(200),bas1074 varchar(200),bas1075 varchar(200),bas1076 varchar(200),bas1077 varchar(200),bas1078 varchar(200),bas1079 varchar(200),bas1080 varchar(200)," & vbCrLf & _
            "bas1081 varchar(200),bas1082 varchar(200),bas1083 varchar(200),bas1084 varchar(200),bas1085 varchar(200),bas1086 varchar(200),bas1087 varchar(200),bas1088 varchar(200),bas1089 varchar(200),bas1090 varchar(200)," & vbCrLf & _
            "bas1091 varchar(200),bas1092 varchar(200),bas1093 varchar(200),bas1094 varchar(200),bas1095 varchar(200),bas1096 varchar(200),bas1097 varchar(200),bas1098 varchar(200),bas1099 varchar(200),bas1100 varchar(200))"
            ' A duplicate table name, or a broken comma pattern in the literals above, surfaces
            ' here as an exception and jumps to the Catch.
            comm.ExecuteNonQuery()
        Catch ex As Exception
            ' The caption code A5057 sets this method's failures apart from A4117 in
            ' insert_table70, which run the same kind of statement against the same connection
            ' string.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5057")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates a table with an identity key and five varchar(300) columns: debt, credit, acount,
    ''' declaration and dedate. This table and the ones after it use CSQD rather than CSUD, so they
    ''' are created in whichever database that connection string names.
    ''' </summary>
    Public Sub insert_table19(table_name As String)
        table_name = QuoteIdentifier(table_name)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSQD)
        Dim comm As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Every value, including debt, credit and dedate, is stored as text, so comparisons in
            ' SQL are string comparisons unless a query casts first. For example, '9' sorts after
            ' '10', because the first characters compare as 9 against 1.
            comm.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, debt varchar (300), credit varchar (300),acount varchar (300), declaration varchar (300), dedate varchar (300))"
            comm.ExecuteNonQuery()
        Catch ex As Exception
            ' Each method in this group has its own caption code, A1148 up to A1154 in order, so a
            ' shown message identifies which table creation failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1148")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a 14-column table whose identity key is named serial1, not serial, so queries and
    ''' inserts against it must use that name. The other 13 columns run from bnote to sum2, each
    ''' varchar(300).
    ''' </summary>
    Public Sub insert_table20(table_name As String)
        table_name = QuoteIdentifier(table_name)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSQD)
        Dim comm As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' bal1 to bal4, sum1 and sum2 are text like every other column here, each up to 300
            ' characters. With the usual SqlClient session settings, a longer value makes the
            ' insert fail with a truncation error instead of being cut short.
            comm.CommandText = "create table " & table_name & "(serial1 int not null Identity (1,1) primary key, bnote varchar (300), ddate varchar (300) ,bnumber varchar (300), bkind varchar (300), gacount varchar (300), comp varchar (300), comn varchar (300), bal1 varchar (300), bal2 varchar (300), bal3 varchar (300), bal4 varchar (300), sum1 varchar (300), sum2 varchar (300))"
            comm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1149")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates an 8-column table: the identity key serial plus material, amount, unit, ppu, msum,
    ''' discount and s_house, all nullable varchar(300).
    ''' </summary>
    Public Sub insert_table21(table_name As String)
        table_name = QuoteIdentifier(table_name)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSQD)
        Dim comm As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The double space before discount is ordinary whitespace to SQL Server and has no
            ' effect on the table.
            comm.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, material varchar (300), amount varchar (300), unit varchar (300),ppu varchar (300), msum varchar (300),  discount varchar (300), s_house varchar (300))"
            comm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1150")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a 20-column table keyed by serial1, like insert_table20, with 19 nullable text
    ''' columns. Eighteen of them are varchar(350), and declaration is the one wider column at
    ''' varchar(500).
    ''' </summary>
    Public Sub insert_table22(table_name As String)
        table_name = QuoteIdentifier(table_name)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSQD)
        Dim comm As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Paired names such as abalance and abalance1, or bnumber and bnumber1, are separate
            ' independent columns. Nothing in the statement links their values.
            comm.CommandText = "create table " & table_name & "(serial1 int not null Identity (1,1) primary key, bname varchar (350), acount1 varchar (350), abalance varchar (350), abalance1 varchar (350), bnumber varchar (350), bnumber1 varchar (350), scubnum varchar (350), lnumber varchar (350), lnumber1 varchar (350), payway varchar (350), payway1 varchar (350), declaration varchar (500), dedate varchar (350), bsum varchar (350), fdiscount varchar (350), price varchar (350), balafter varchar (350), balafter1 varchar (350), b_not varchar (350))"
            comm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1151")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a table of serial, acount1 varchar(200) and debt, credit, sdebt and scredit at
    ''' varchar(20) each. All five data columns are declared not null, so every insert must supply
    ''' each of them, and a NULL in any of them rejects the whole row.
    ''' </summary>
    Public Sub insert_table23(table_name As String)
        table_name = QuoteIdentifier(table_name)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSQD)
        Dim comm As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The varchar(20) width caps each amount at 20 characters. A 20-character value such
            ' as 12345678901234567890 fits, while a 21st character makes the insert fail.
            comm.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, acount1 varchar (200) not null,debt varchar (20) not null,credit varchar (20) not null,sdebt varchar (20) not null,scredit varchar (20) not null)"
            comm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1152")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the same five not-null columns as insert_table23, plus a nullable int column cchek.
    ''' An insert may leave cchek out, and it then holds NULL. Unlike the text columns, cchek stores
    ''' a real number, so comparisons on it are numeric.
    ''' </summary>
    Public Sub insert_table233(table_name As String)
        table_name = QuoteIdentifier(table_name)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSQD)
        Dim comm As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' cchek is the only int column in this group, so code writing to it must pass a value
            ' SQL Server can convert to int, or the insert fails.
            comm.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, acount1 varchar (200) not null,debt varchar (20) not null,credit varchar (20) not null,sdebt varchar (20) not null,scredit varchar (20) not null, cchek int)"
            comm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1153")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the same five not-null columns as insert_table23, plus a nullable fraction column of
    ''' up to 150 characters. An insert may omit fraction without error.
    ''' </summary>
    Public Sub insert_table333(table_name As String)
        table_name = QuoteIdentifier(table_name)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSQD)
        Dim comm As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            comm.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, acount1 varchar (200) not null,debt varchar (20) not null,credit varchar (20) not null,sdebt varchar (20) not null,scredit varchar (20) not null,fraction varchar (150) )"
            comm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1154")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Wraps a name in square brackets and doubles each closing bracket inside it, so SQL Server
    ''' reads the result as exactly one identifier. For example, Sales]2 becomes [Sales]]2], which
    ''' the server reads back as the name Sales]2. The function is Shared and touches no fields, so
    ''' it can run without a form instance.
    ''' </summary>
    Private Shared Function QuoteIdentifier(name As String) As String
        ' Nothing passes straight through instead of raising an error here. The failure then
        ' surfaces on the server when the resulting CREATE TABLE lacks a name.
        If name Is Nothing Then Return Nothing
        ' The doubling is needed because ] closes a bracketed identifier. Without it, a name
        ' holding ] would end the identifier early, and SQL Server would read the rest of the name
        ' as part of the statement.
        Return "[" & name.Replace("]", "]]") & "]"
    End Function
End Class

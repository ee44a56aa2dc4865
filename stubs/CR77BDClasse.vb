' Stand-in for the maker's CR77BDClasse: the database-class values compared with
' CR77LibLogin.HSIS.BDClasse. The code's own branches show 0 = Access (Val, mid, TOP),
' 1 = Oracle (TO_NUMBER, ROWNUM) and 2 = SQL Server (Substring, TOP).
Option Strict Off
Option Explicit On

Namespace Global.CR77BDClasse

    Public Module CR77BDClasseValores
        Public Const CRACCESS As Short = 0
        Public Const CRORACLE As Short = 1
        Public Const CRSQLSERVER As Short = 2
    End Module

End Namespace

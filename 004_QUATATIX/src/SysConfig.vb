' Keeps configuration rows in a bindable list: SysConfigBL.Fill rebuilds it from the selected
' table, the indexer finds an entry by enum id, and saves hand one entry or the whole list to the
' database object.
Imports System.ComponentModel

Public Class SysConfig

    Public Property ID As Integer
    Public Property IntVal As Integer
    Public Property StrVal As String
    Public Property DateVal As DateTime

    Public Sub Fill(ByVal r As DataRow)
        ID = r("ID")
        ' Null columns are skipped, which leaves 0, Nothing or DateTime.MinValue in place.
        If Not IsDBNull(r("IntVal")) Then IntVal = r("IntVal")
        If Not IsDBNull(r("StrVal")) Then StrVal = r("StrVal")
        If Not IsDBNull(r("DateVal")) Then DateVal = r("DateVal")
    End Sub

    Public Sub Save(ByRef Database As bradeRix.gbDatabase)
        Database.SysConfigInsert(Me)
    End Sub

End Class

Public Class SysConfigBL
    Inherits BindingList(Of SysConfig)

    Default Public Overloads ReadOnly Property Item(ByVal id As bradeRix.Common.Common.SysConfigEnum) As SysConfig
        Get
        Try
            ' A missing id makes ElementAt(0) throw, so Nothing is returned; with duplicate ids
            ' the first one wins.
            Return (From i In Me Where i.ID = id).ElementAt(0)
        Catch ex As Exception
            Return Nothing
        End Try
        End Get
    End Property

    Public Shared Sub Fill(ByRef Config As SysConfigBL, ByRef Database As bradeRix.gbDatabase)

        ' Clearing first keeps a repeated Fill from adding copies.
        Config.Clear()

        Dim cfg As SysConfig
        Dim t = Database.SysConfigSelectAll

        For Each r As DataRow In t.Rows
            cfg = New SysConfig
            cfg.Fill(r)
            Config.Add(cfg)
        Next

        t.Dispose()

    End Sub

    Public Shared Sub SaveConfig(ByRef Config As SysConfigBL, ByRef Database As bradeRix.gbDatabase)
        Database.SysConfigSaveAll(Config)
    End Sub

End Class

' Stand-in for ADODB.Command, Parameters and Parameter: "?" placeholders bound by position.
Namespace ADODB

    Public Class Parameter
        Friend Type As DataTypeEnum
        Public Property Value As Object
    End Class

    Public Class Parameters
        Friend List As New List(Of Parameter)

        Public Sub Append(Item As Object)
            List.Add(Item)
        End Sub

        Public Sub Delete(Index As Object)
            List.RemoveAt(CInt(Index))
        End Sub

        Default Public ReadOnly Property Item(Index As Object) As Parameter
            Get
                ' Only a position works here; ADO also finds a parameter by name.
                Return List(CInt(Index))
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        ' The values to bind to the "?" placeholders, in order, as SQLite stores them.
        Friend Function Bound() As List(Of Object)
            Return List.Select(Function(p) ToStorage(p.Value, KindOf(p.Type))).ToList()
        End Function

        Private Shared Function KindOf(t As DataTypeEnum) As String
            Select Case t
                Case DataTypeEnum.adInteger : Return "LONG"
                Case DataTypeEnum.adDouble : Return "DOUBLE"
                Case DataTypeEnum.adCurrency : Return "CURRENCY"
                Case DataTypeEnum.adDate : Return "DATETIME"
                Case DataTypeEnum.adVarWChar, DataTypeEnum.adLongVarWChar : Return "TEXT"
            End Select
            Return ""
        End Function
    End Class

    Public Class Command
        Public Property CommandText As String = ""
        Public Property CommandType As CommandTypeEnum = CommandTypeEnum.adCmdText
        Public Property ActiveConnection As Connection
        Public ReadOnly Property Parameters As New Parameters

        Public Function CreateParameter(Optional Name As String = "", Optional Type As DataTypeEnum = DataTypeEnum.adEmpty, Optional Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput, Optional Size As Integer = 0, Optional Value As Object = Nothing) As Parameter
            ' Name, Direction and Size are dropped, while ADO keeps them.
            Return New Parameter With {.Type = Type, .Value = Value}
        End Function

        ' Runs an INSERT, UPDATE or DELETE.
        Public Function Execute(Optional ByRef RecordsAffected As Object = Nothing, Optional ByRef Parameters As Object = Nothing, Optional Options As Integer = -1) As Recordset
            ' Options, CommandType and the Parameters argument are ignored, and Nothing comes back
            ' where ADO returns a Recordset.
            If ActiveConnection Is Nothing Then Throw New InvalidOperationException("The connection cannot be used to perform this operation.")
            RecordsAffected = ActiveConnection.OpenDb().Write(ActiveConnection, Translate(CommandText), Me.Parameters.Bound())
            Return Nothing
        End Function
    End Class

End Namespace

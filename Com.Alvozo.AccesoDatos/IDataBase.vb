' Database abstraction that the data-access contracts receive. Queries fill a caller-supplied
' DataSet, commands run without results, and scalars return one value as Object, each with an
' optional ParamArray of CmdParameter values. Transactions are opened with BeginTran and ended
' with CommitTran or RollbackTran.
Imports System.Data

Public Interface IDataBase

    ''' <summary>
    ''' Fills Results in place rather than returning a new DataSet.
    ''' </summary>
    Sub ExecuteQuery(ByVal Results As DataSet, _
             ByVal SQLTxt As String, _
             ByVal CmdType As CommandType)

    Sub ExecuteQuery(ByVal Results As DataSet, _
                    ByVal SQLTxt As String, _
                    ByVal CmdType As CommandType, _
                   ByVal ParamArray params() As CmdParameter)
    Sub ExecuteCommand(ByVal SQLTxt As String, _
                        ByVal CmdType As CommandType)

    Sub ExecuteCommand(ByVal SQLTxt As String, _
                    ByVal CmdType As CommandType, _
                   ByVal ParamArray params() As CmdParameter)

    Function ExecuteScalar(ByVal SQLTxt As String, _
                        ByVal CmdType As CommandType, _
                       ByVal ParamArray params() As CmdParameter) As Object

    Function ExecuteScalar(ByVal SQLTxt As String, _
                               ByVal CmdType As CommandType) As Object

    ''' <summary>
    ''' Unlike ExecuteCommand, returns an Integer result.
    ''' </summary>
    Function ExecuteNonQuery(ByVal SQLText As String, _
                            ByVal CmdType As CommandType, _
                            ByVal ParamArray params() As CmdParameter) As Integer

    Sub BeginTran()
    Sub RollbackTran()
    Sub CommitTran()
    Sub Close()
End Interface

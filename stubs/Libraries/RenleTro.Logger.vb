' Stand-in for the outside library RenleTro.Logger (not available here): AppLogger sends messages
' to the registered loggers; FileLogger writes them to a daily log file under the program's Logs folder.
Imports System.IO

Namespace RenleTro.Logger

    ''' <summary>Severity, from the most talkative (Verbose) to the most severe (Fault).</summary>
    Public Enum LogLevel
        Verbose = 0
        DebugInfo
        Debug
        ApplicationTrace
        Info
        Information
        Warning
        [Error]
        ERR
        Errors
        ApplicationError
        Exception
        Fault
    End Enum

    Public MustInherit Class LoggerBase
        Public Property MinimumLevel As LogLevel
        Public MustOverride Sub Write(level As LogLevel, text As String)
    End Class

    ''' <summary>Appends each message with a time stamp to Logs/yyyyMMdd.log beside the program.</summary>
    Public Class FileLogger
        Inherits LoggerBase

        Private ReadOnly mLock As New Object

        Public Sub New(level As LogLevel)
            MinimumLevel = level
        End Sub

        Public ReadOnly Property FilePath As String
            Get
                Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Logs", DateTime.Now.ToString("yyyyMMdd") & ".log")
            End Get
        End Property

        Public Overrides Sub Write(level As LogLevel, text As String)
            SyncLock mLock
                Try
                    Directory.CreateDirectory(Path.GetDirectoryName(FilePath))
                    File.AppendAllText(FilePath, String.Format("{0:yyyy-MM-dd HH:mm:ss.fff} [{1}] {2}{3}", DateTime.Now, level, text, Environment.NewLine))
                Catch ex As IOException
                End Try
            End SyncLock
        End Sub
    End Class

    Public NotInheritable Class AppLogger

        Private Shared ReadOnly mLoggers As New List(Of LoggerBase)

        Public Shared Sub Add(logger As LoggerBase)
            SyncLock mLoggers
                mLoggers.Add(logger)
            End SyncLock
        End Sub

        ''' <summary>Logs to every logger whose minimum level the message reaches.</summary>
        Public Shared Sub LogMsg(level As LogLevel, format As String, ParamArray args() As Object)
            Write(level, False, format, args)
        End Sub

        ''' <summary>Logs to every logger whatever its minimum level.</summary>
        Public Shared Sub LogMsgUncond(level As LogLevel, format As String, ParamArray args() As Object)
            Write(level, True, format, args)
        End Sub

        Private Shared Sub Write(level As LogLevel, always As Boolean, format As String, args() As Object)
            Dim text As String = FormatMessage(format, args)
            SyncLock mLoggers
                For Each logger As LoggerBase In mLoggers
                    If always OrElse level >= logger.MinimumLevel Then logger.Write(level, text)
                Next
            End SyncLock
        End Sub

        ''' <summary>Fills {n} placeholders; a text without them, or with another style, gets the arguments appended.</summary>
        Private Shared Function FormatMessage(format As String, args() As Object) As String
            If format Is Nothing Then format = ""
            If args Is Nothing OrElse args.Length = 0 Then Return format
            Try
                If format.Contains("{0") Then Return String.Format(format, args)
            Catch ex As FormatException
            End Try
            Return format & " " & String.Join(" ", args.Select(Function(a) If(a Is Nothing, "", a.ToString())))
        End Function

    End Class

End Namespace

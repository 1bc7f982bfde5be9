Namespace Logger
    ''' <summary>
    ''' Every level name the callers use. VB is case-insensitive, so Error, ERROR and [Error] all name
    ''' [ERROR] (the C# caller needs that exact spelling). No caller compares levels; the values only
    ''' keep the names apart.
    ''' </summary>
    Public Enum LogLevel
        None = 0
        [ERROR]
        ERR
        ERRORS
        _Error
        ErrorMsg
        gvError
        Exceptions
        Exception
        FatalError
        Fatal
        Critical
        Warning
        High
        NORMAL
        Information
        Configuration
        Debug
        Trace
        Verbose
        All
    End Enum
End Namespace

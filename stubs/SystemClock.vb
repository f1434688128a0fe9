''' <summary>
''' Stand-in for the two members of Visual Basic's runtime that set the operating system's clock,
''' Today and TimeOfDay: Mono's runtime refuses to set them, and this machine's clock is not the
''' program's to change. Compiled into the program (SealClock namespace), so the unqualified
''' `Today = dt` and `TimeOfDay = dt` bind here. The getters read the runtime's; the setters write
''' what they were given to standard output and never change the clock.
''' </summary>
Public Module SystemClock

    Public Property Today() As Date
        Get
            Return Microsoft.VisualBasic.DateAndTime.Today
        End Get
        Set(ByVal Value As Date)
            Console.WriteLine("system clock date: " & Format(Value, "yyyy/MM/dd"))
        End Set
    End Property

    Public Property TimeOfDay() As Date
        Get
            Return Microsoft.VisualBasic.DateAndTime.TimeOfDay
        End Get
        Set(ByVal Value As Date)
            Console.WriteLine("system clock time: " & Format(Value, "HH:mm:ss"))
        End Set
    End Property
End Module

' Stand-in for the outside library RenleTro.MicroIO (not available here): the digital-input change
' record InputChange, the DigitalState values and the input numbers uInputs the program switches on.
' The numbers not fixed by the program's comments (0-2 reset outputs, 4 all-OK) are this stand-in's.
Namespace RenleTro.MicroIO

    ''' <summary>One input change; Index = State = Byte.MaxValue marks a whole-register update.</summary>
    Public Class InputChange
        Public Sub New(index As Byte, state As Byte, inputRegister As Integer)
            Me.Index = index : Me.State = state : Me.InputRegister = inputRegister
        End Sub
        Public ReadOnly Property Index As Byte
        Public ReadOnly Property State As Byte
        ''' <summary>All inputs after the change, bit n = input n.</summary>
        Public ReadOnly Property InputRegister As Integer
    End Class

    Public Enum DigitalState As Byte
        OFF = 0
        [ON] = 1
    End Enum

    Public Enum uInputs As Byte
        mIO1_ResetOut = 0
        mIO2_ResetOut = 1
        mIO3_ResetOut = 2
        PLCMon = 3
        mIOAllOK = 4
        RFID1Mon = 5
        RFID2Mon = 6
        RFID3Mon = 7
        PowerMonITC = 8
        DisabledInput = 9
        AntennaSyncAreaTriggerSw = 10
    End Enum

End Namespace

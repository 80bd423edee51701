' Stand-in for the WMPLib interop assembly of the Windows Media Player control: only the play
' states that the program reads. The real one is a COM library that can't be had here.
Namespace WMPLib
    Public Enum WMPPlayState
        wmppsStopped = 1
        wmppsPaused = 2
        wmppsPlaying = 3
    End Enum
End Namespace

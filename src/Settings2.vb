''' <summary>
''' Module members are shared, so every form reads and writes the same copy of each setting.
''' </summary>
Module Settings2
    Public Device_Inp As Short
    Public Device_Outp As Short
    Public Device_Line As Short
    Public Rec_Level As Short
    Public RecLevelLow As Short         'Zet Recording level standaard naar nul
    Public Versterking As Short         'Versterking instelling
    Public Dagen As Int32 = 0                'Aantal dagen opgenomen
    Public Weekdag As Int32                  'Huidige dag van de week
    Public Uur As Int32                              'Opname uur
    Public LogDir As String = String.Empty           'LogBestand met pad
    Public Rec As Boolean                    'Opname "Aan/Uit" 
    Public flgRecord As Boolean = False              'Status van de recorder aan of uit
    Public Kwaliteit As Short                'Kwaliteit instelling
    ''' <summary>
    ''' Set once, when the module is first accessed; nothing here refreshes it afterwards.
    ''' </summary>
    Public UpdateControleDatum As Date = Now
    ''' <summary>
    ''' Each weekday list is created here, so it starts empty rather than Nothing.
    ''' </summary>
    Public N_Zondag As New System.Collections.Specialized.StringCollection
    Public N_Maandag As New System.Collections.Specialized.StringCollection
    Public N_Dinsdag As New System.Collections.Specialized.StringCollection
    Public N_Woensdag As New System.Collections.Specialized.StringCollection
    Public N_Donderdag As New System.Collections.Specialized.StringCollection
    Public N_Vrijdag As New System.Collections.Specialized.StringCollection
    Public N_Zaterdag As New System.Collections.Specialized.StringCollection
    ''' <summary>
    ''' Unlike LogDir, OmroepNaam, PName and MP3Command start as Nothing until assigned.
    ''' </summary>
    Public OmroepNaam As String
    Public PName As String
    Public MP3Type As Int32
    Public MP3FreqFormat As Int32
    Public Mp3CBRBitrate As Int32
    Public Mp3AbrBitrate As Int32
    Public MP3Preset As Int32
    Public MP3Command As String

End Module

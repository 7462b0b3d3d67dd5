''' <summary>
''' Neu is 0, so an unassigned ModeEnum defaults to Neu.
''' </summary>
Public Enum ModeEnum
    Neu = 0
    Bearbeiten = 1
End Enum

Public Enum SuchKriterium
    Normal = 0
    PNR = 1
    Person = 2
    Klappenbezchnung = 3
End Enum

''' <summary>
''' KeinDatensatz is 0, the default of an unassigned SuchErgebnis.
''' </summary>
Public Enum SuchErgebnis
    KeinDatensatz = 0
    KlappeOnly = 1
    AllgRaum = 2
    Personen = 3
    PersonenKlappen = 4
End Enum

''' <summary>
''' Item kinds numbered 1 to 5; the default value 0 matches no member.
''' </summary>
Public Enum enumItemType
    Bug = 1
    Requirement = 2
    Test = 3
    Ticket = 4
    Task = 5
End Enum

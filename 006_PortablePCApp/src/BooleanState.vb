''' <summary>
''' IsChecked is one, so TouchLED's initial value starts the lamp on.
''' </summary>
Public Enum BooleanState As UInteger

    ' should only either be clear or filled, ranging from 0 - 1
    NotChecked
    IsChecked

End Enum

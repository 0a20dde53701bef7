' Stand-in for the controller's module driver (namespace Wincon), a device library that no
' registry serves. It does not drive hardware: it simulates the I/O modules in the controller's
' slots for the life of the process, from three environment settings (see README.md):
'   WINCON_SLOTS         slot:module pairs, e.g. 3:8080,5:8091; unset or empty, every slot is empty
'   WINCON_I8080_INPUT   the eight input frequencies in Hz of an 8080's channels, e.g. 1000,500
'   WINCON_I8091_LIMITS  the limit switch bytes of an 8091's X and Y axes, default 0,0
' Every call that changes a module writes one line to standard output, e.g.
' "slot 5 I8091 SET_VAR 10 3 5 150".
Partial Public Class Wcon

    ''' <summary>
    ''' The module that WINCON_SLOTS puts in the slot (8080, 8091, ...), or 0 for an empty slot.
    ''' </summary>
    Friend Shared Function ModuleIn(ByVal slot As Integer) As Integer
        For Each pair As String In Setting("WINCON_SLOTS").Split(","c)
            Dim parts() As String = pair.Split(":"c)
            If parts.Length = 2 AndAlso parts(0).Trim() = slot.ToString() Then Return CInt(parts(1))
        Next
        Return 0
    End Function

    ''' <summary>
    ''' The first count comma-separated numbers of a setting; missing ones are 0.
    ''' </summary>
    Friend Shared Function Numbers(ByVal name As String, ByVal count As Integer) As Double()
        Dim result(count - 1) As Double
        Dim parts() As String = Setting(name).Split(","c)
        For n As Integer = 0 To Math.Min(count, parts.Length) - 1
            If parts(n).Trim() <> "" Then result(n) = Double.Parse(parts(n), Globalization.CultureInfo.InvariantCulture)
        Next
        Return result
    End Function

    Private Shared Function Setting(ByVal name As String) As String
        Return If(Environment.GetEnvironmentVariable(name), "")
    End Function

    ''' <summary>
    ''' Tells the user what a module in a slot was told: one line naming the slot, the module,
    ''' the command and its values.
    ''' </summary>
    Friend Shared Sub Log(ByVal slot As Integer, ByVal moduleName As String, ByVal command As String, ByVal ParamArray values() As Object)
        Console.WriteLine(("slot " & slot & " " & moduleName & " " & command & " " & String.Join(" ", values)).TrimEnd())
    End Sub

    Public Class System
        ''' <summary>
        ''' Returns the module's number without its 80 (80 for an 8080, 91 for an 8091) and sets
        ''' name to the module, or returns 0 with name "" for an empty slot.
        ''' </summary>
        Public Shared Function GetNameOfModule(ByVal slot As Byte, ByRef name As String) As Byte
            Dim found As Integer = ModuleIn(slot)
            name = If(found = 0, "", found.ToString())
            Return CByte(found Mod 100)
        End Function
    End Class

End Class

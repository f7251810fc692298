''' <summary>
''' Stand-in for Actualizador.exe, the device's separate updater program, which cannot be had.
''' Transacciones starts it, with the program's name as its argument, when the central server
''' reports a newer version. It only records that it was started and with which argument, as a
''' line in actualizador.log in the folder it runs from, and ends; it updates nothing.
''' </summary>
Module Actualizador

    Sub Main(ByVal argumentos() As String)
        IO.File.AppendAllText(IO.Path.Combine(Environment.CurrentDirectory, "actualizador.log"), "Actualizador iniciado: " & String.Join(" ", argumentos) & Environment.NewLine)
    End Sub

End Module

' Stand-in for the suite's other programs that the menu starts (wms\WMSMANUTEND.exe, EtiquetaPulmao.exe, Inventario.exe,
' DigitacaoInventario.exe): it appends its own name and arguments to chamadas.txt in its folder, and exits.
Imports System.IO

Module WmsStandIn
    Sub Main(args As String())
        Dim exe = Reflection.Assembly.GetEntryAssembly().Location
        Dim line = Path.GetFileNameWithoutExtension(exe) & If(args.Length > 0, " " & String.Join(" ", args), "")
        File.AppendAllText(Path.Combine(Path.GetDirectoryName(exe), "chamadas.txt"), line & Environment.NewLine)
    End Sub
End Module

// Kopiert Monos 4.8-Referenzassemblies und nimmt aus System.Data.dll die OleDb-Typen und aus
// System.dll die System.IO.Ports-Typen heraus, damit stubs/OleDb und stubs/SerialPort die einzigen sind.
using System;
using System.IO;
using System.Linq;
using Mono.Cecil;

static class Refs
{
    static void Strip(string src, string dst, string ns)
    {
        var res = new DefaultAssemblyResolver();
        res.AddSearchDirectory(Path.GetDirectoryName(src));
        var asm = AssemblyDefinition.ReadAssembly(src, new ReaderParameters { AssemblyResolver = res });
        foreach (var t in asm.MainModule.Types.Where(t => t.Namespace == ns).ToList())
            asm.MainModule.Types.Remove(t);
        asm.Write(dst);
    }

    static void Main(string[] args)
    {
        string src = args[0], dst = args[1];
        Strip(Path.Combine(src, "System.Data.dll"), Path.Combine(dst, "System.Data.dll"), "System.Data.OleDb");
        Strip(Path.Combine(src, "System.dll"), Path.Combine(dst, "System.dll"), "System.IO.Ports");
    }
}

' Stand-in for a browser engine: a plain substitute for Mono's WebBrowser engine, not a real renderer.
' Run at build time as "mono Emitter.exe OUTDIR": writes OUTDIR/mono-webkit.dll, whose public class
' Mono.WebKit.WebBrowser inherits EngineCore and implements IWebBrowser with one forwarding method per
' interface method (VB itself cannot implement IWebBrowser: BC31084 on CreateNewWindow).
Module Emitter
    Sub Main(args As String())
        Dim dir = Path.GetFullPath(args(0))
        Dim core = Assembly.LoadFrom(Path.Combine(dir, "MonoWebKitEngine.dll")).GetType("MonoWebKitEngine.EngineCore", True)
        Dim face = GetType(Mono.WebBrowser.IWebBrowser)
        Dim ab = AppDomain.CurrentDomain.DefineDynamicAssembly(New AssemblyName("mono-webkit"), AssemblyBuilderAccess.Save, dir)
        Dim tb = ab.DefineDynamicModule("mono-webkit", "mono-webkit.dll").DefineType("Mono.WebKit.WebBrowser", TypeAttributes.Public, core, {face})
        tb.DefineDefaultConstructor(MethodAttributes.Public)
        For Each m In face.GetMethods()
            Dim ps = m.GetParameters().Select(Function(p) p.ParameterType).ToArray()
            Dim target = core.GetMethod(m.Name, ps)
            If target Is Nothing OrElse target.ReturnType <> m.ReturnType Then Throw New MissingMethodException(core.FullName, m.Name)
            Dim mb = tb.DefineMethod(face.Name & "." & m.Name, MethodAttributes.Private Or MethodAttributes.Virtual Or
                MethodAttributes.Final Or MethodAttributes.HideBySig Or MethodAttributes.NewSlot, m.ReturnType, ps)
            Dim il = mb.GetILGenerator()
            For i = 0 To ps.Length
                il.Emit(OpCodes.Ldarg, CShort(i))
            Next
            il.Emit(OpCodes.Call, target)
            il.Emit(OpCodes.Ret)
            tb.DefineMethodOverride(mb, m)
        Next
        tb.CreateType()
        ab.Save("mono-webkit.dll")
    End Sub
End Module

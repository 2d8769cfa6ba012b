namespace JalteLio.My {
    /// <summary>
    /// C# has no VB My; this holds only what Module1 reads: My.MyProject.Application.Info
    /// (ProductName = this assembly's AssemblyProduct, the same as the other programs').
    /// </summary>
    internal static class MyProject {
        internal static class Application {
            internal static readonly Microsoft.VisualBasic.ApplicationServices.AssemblyInfo Info = new Microsoft.VisualBasic.ApplicationServices.AssemblyInfo(typeof(MyProject).Assembly);
        }
    }
}

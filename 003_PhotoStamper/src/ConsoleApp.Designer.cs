#pragma warning disable 1591

/// <summary>
/// Provides access to VB Application model for VB console applications.
/// </summary>
[global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
[global::System.CodeDom.Compiler.GeneratedCodeAttribute("MyTemplate", "8.0.0.0")]
internal sealed class ConsoleApp : global::Microsoft.VisualBasic.ApplicationServices.ConsoleApplicationBase {
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    public ConsoleApp() {
    }
}

#pragma warning restore 1591

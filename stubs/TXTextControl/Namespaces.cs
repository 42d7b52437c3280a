// Stand-in for namespaces of TX Text Control that the VB files import but from which they call
// nothing: TXTextControl.DocumentServer(.PDF), .Tools(.DocumentWriter), .ApplicationSettings,
// .AppSettingsProperties, .Forms (imported as TxTextControl.Forms), TX.Words and TXApplication.
// Each holds one empty marker class so that the namespace exists for the Imports lines.
// TXTextControl.Windows is left out: it would hide System.Windows in files that import TXTextControl
// (005 frmTestMyControl.vb writes Windows.Forms.DialogResult).
namespace TXTextControl.DocumentServer { public static class NamespaceDoc { } }
namespace TXTextControl.DocumentServer.PDF { public static class NamespaceDoc { } }
namespace TXTextControl.Tools { public static class NamespaceDoc { } }
namespace TXTextControl.Tools.DocumentWriter { public static class NamespaceDoc { } }
namespace TXTextControl.ApplicationSettings { public static class NamespaceDoc { } }
namespace TXTextControl.AppSettingsProperties { public static class NamespaceDoc { } }
namespace TXTextControl.Forms { public static class NamespaceDoc { } }
namespace TX.Words { public static class NamespaceDoc { } }
namespace TXApplication { public static class NamespaceDoc { } }

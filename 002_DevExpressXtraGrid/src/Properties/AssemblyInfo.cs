using System.Runtime.CompilerServices;

[assembly: InternalsVisibleTo("XtraGrid.Tests")]

// Namespaces that files name only in using directives; nothing is declared in them yet.
namespace DevExpress.Utils.Base { }
namespace DevExpress.XtraGrid.Design { }
namespace DevExpress.XtraGrid.Views.Base.Layout { }

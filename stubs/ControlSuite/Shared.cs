// Stand-in: base types of the control suite that both parts of the program name.
using System.ComponentModel;

namespace DevExpress.Utils
{
    /// <summary>A three-state option: Default defers to the owner's setting.</summary>
    public enum DefaultBoolean { Default = 0, True = 1, False = 2 }
}

namespace DevExpress.XtraEditors.Repository
{
    /// <summary>An editor description that a grid or a bar manager holds in its repository.</summary>
    public class RepositoryItem : Component
    {
        public bool AutoHeight { get; set; } = true;
        public string Name { get; set; } = "";
    }
}

// Stand-in for the control suite's tabbed MDI manager: a plain holder of the controller and the MDI parent Mainfrm's designer sets (children stay ordinary MDI windows).
using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.XtraBars;

namespace DevExpress.XtraTabbedMdi
{
	/// <summary>Would show the MDI children of MdiParent as tabs.</summary>
	public class XtraTabbedMdiManager : Component, ISupportInitialize
	{
		public XtraTabbedMdiManager()
		{
		}

		public XtraTabbedMdiManager(IContainer container)
		{
			container?.Add(this);
		}

		public BarAndDockingController Controller { get; set; }

		public Form MdiParent { get; set; }

		public void BeginInit()
		{
		}

		public void EndInit()
		{
		}
	}
}

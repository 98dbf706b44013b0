/*
 * Adds a band-header print switch on top of the grid print options. It defaults to on and reports
 * each real change through the inherited OnChanged notification.
 */
using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.Utils.Controls;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.Utils.Serializing;
namespace DevExpress.XtraGrid.Views.BandedGrid {
	public class BandedGridOptionsPrint : GridOptionsPrint {
		bool printBandHeader;
		public BandedGridOptionsPrint() : base() {
			printBandHeader = true;
		}
		[Description("Gets or sets a value specifying whether band headers are printed.")]
		[XtraSerializableProperty,DefaultValue(true)]
		public virtual bool PrintBandHeader {
			get { return printBandHeader; }
			set {
				// Equal values return early, so reassigning the current value sends no change
				// notification.
				if(PrintBandHeader == value) return;
				bool prevValue = PrintBandHeader;
				printBandHeader = value;
				OnChanged(new BaseOptionChangedEventArgs("PrintBandHeader", prevValue, PrintBandHeader));
			}
		}
	}
}

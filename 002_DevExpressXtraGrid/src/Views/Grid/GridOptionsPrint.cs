/*
 * Holds the on/off switches that control how a grid view is printed, each kept in a private field
 * behind a virtual property. Every setter ignores a repeated value and otherwise reports the
 * property name, old value and new value through OnChanged. Assign copies all fourteen switches
 * from another instance as one batch inside BeginUpdate/EndUpdate. ConvertFromFlags rebuilds
 * twelve of them from a PrintOptionsFlags bit set by going through the setters one at a time.
 */
using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.Utils.Controls;
using DevExpress.Utils.Serializing;
namespace DevExpress.XtraGrid.Views.Grid {
	public class GridOptionsPrint : ViewBaseOptions {
		/// <summary>
		/// Each field backs the property of the matching name; only the setters (after their
		/// equality check) and Assign write them.
		/// </summary>
		bool autoWidth, expandAllDetails, expandAllGroups, printDetails;
		bool printFilterInfo, printFooter, printGroupFooter, printHeader,
			printHorzLines, printPreview, printVertLines, usePrintStyles;
		bool enableAppearanceEvenRow, enableAppearanceOddRow;
		/// <summary>
		/// These starting values must stay equal to each property's DefaultValue attribute, because
		/// designers and serializers treat a value equal to DefaultValue as unchanged and skip it;
		/// all fourteen agree as written.
		/// </summary>
		public GridOptionsPrint() {
			enableAppearanceEvenRow = enableAppearanceOddRow = false;
			autoWidth = true;
			expandAllDetails = false;
			expandAllGroups = true;
			printDetails = false;
			printFilterInfo = false;
			printFooter = true;
			printGroupFooter = true;
			printHeader = true;
			printHorzLines = true;
			printPreview = false;
			printVertLines = true;
			usePrintStyles = false;
		}
		/// <summary>
		/// ConvertFromFlags does not touch this switch or EnableAppearanceEvenRow, so only the
		/// setter and Assign change them.
		/// </summary>
		[Description("Gets or sets whether the odd rows are painted using the appearance settings provided by the GridViewPrintAppearances.OddRow property when the grid control is printed."), DefaultValue(false), XtraSerializableProperty]
		public virtual bool EnableAppearanceOddRow {
			get { return enableAppearanceOddRow; }
			set {
				// Comparing through the virtual property rather than the field lets a derived
				// getter decide what counts as unchanged.
				if(EnableAppearanceOddRow == value) return;
				// The old value is captured before the field is overwritten so the event can carry
				// both; the property name is passed as a plain string, so renaming the property
				// does not update it.
				bool prevValue = EnableAppearanceOddRow;
				enableAppearanceOddRow = value;
				OnChanged(new BaseOptionChangedEventArgs("EnableAppearanceOddRow", prevValue, EnableAppearanceOddRow));
			}
		}
		[Description("Gets or sets whether the even rows are painted using the appearance settings provided by the GridViewPrintAppearances.EvenRow property when the grid control is printed."), XtraSerializableProperty, DefaultValue(false)]
		public virtual bool EnableAppearanceEvenRow {
			get { return enableAppearanceEvenRow; }
			set {
				if(EnableAppearanceEvenRow == value) return;
				bool prevValue = EnableAppearanceEvenRow;
				enableAppearanceEvenRow = value;
				OnChanged(new BaseOptionChangedEventArgs("EnableAppearanceEvenRow", prevValue, EnableAppearanceEvenRow));
			}
		}
		[Description("Gets or sets a value specifying whether printed columns' widths are automatically changed so that the view fits the page width."), XtraSerializableProperty, DefaultValue(true)]
		public virtual bool AutoWidth {
			get { return autoWidth; }
			set {
				if(AutoWidth == value) return;
				bool prevValue = AutoWidth;
				autoWidth = value;
				OnChanged(new BaseOptionChangedEventArgs("AutoWidth", prevValue, AutoWidth));
			}
		}
		/// <summary>
		/// Stored independently of PrintDetails; nothing in this class makes one switch depend on
		/// the other.
		/// </summary>
		[XtraSerializableProperty(), Description("Gets or sets a value specifying whether the view is printed with all master rows expanded."), DefaultValue(false)]
		public virtual bool ExpandAllDetails {
			get { return expandAllDetails; }
			set {
				if(ExpandAllDetails == value) return;
				bool prevValue = ExpandAllDetails;
				expandAllDetails = value;
				OnChanged(new BaseOptionChangedEventArgs("ExpandAllDetails", prevValue, ExpandAllDetails));
			}
		}
		[Description("Gets or sets a value specifying whether the view is printed with all group rows expanded."), XtraSerializableProperty(), DefaultValue(true)]
		public virtual bool ExpandAllGroups {
			get { return expandAllGroups; }
			set {
				if(ExpandAllGroups == value) return;
				bool prevValue = ExpandAllGroups;
				expandAllGroups = value;
				OnChanged(new BaseOptionChangedEventArgs("ExpandAllGroups", prevValue, ExpandAllGroups));
			}
		}
		[XtraSerializableProperty(), Description("Gets or sets a value specifying whether details can be visible within the printed view."), DefaultValue(false)]
		public virtual bool PrintDetails {
			get { return printDetails; }
			set {
				if(PrintDetails == value) return;
				bool prevValue = PrintDetails;
				printDetails = value;
				OnChanged(new BaseOptionChangedEventArgs("PrintDetails", prevValue, PrintDetails));
			}
		}
		[XtraSerializableProperty(), DefaultValue(false), Description("Gets or sets a value specifying whether the filter panel is printed.")]
		public virtual bool PrintFilterInfo {
			get { return printFilterInfo; }
			set {
				if(PrintFilterInfo == value) return;
				bool prevValue = PrintFilterInfo;
				printFilterInfo = value;
				OnChanged(new BaseOptionChangedEventArgs("PrintFilterInfo", prevValue, PrintFilterInfo));
			}
		}
		[XtraSerializableProperty(), DefaultValue(true), Description("Gets or sets a value specifying whether the view footer is printed.")]
		public virtual bool PrintFooter {
			get { return printFooter; }
			set {
				if(PrintFooter == value) return;
				bool prevValue = PrintFooter;
				printFooter = value;
				OnChanged(new BaseOptionChangedEventArgs("PrintFooter", prevValue, PrintFooter));
			}
		}
		[XtraSerializableProperty(), DefaultValue(true), Description("Gets or sets a value specifying whether group footers are printed.")]
		public virtual bool PrintGroupFooter {
			get { return printGroupFooter; }
			set {
				if(PrintGroupFooter == value) return;
				bool prevValue = PrintGroupFooter;
				printGroupFooter = value;
				OnChanged(new BaseOptionChangedEventArgs("PrintGroupFooter", prevValue, PrintGroupFooter));
			}
		}
		[XtraSerializableProperty(), Description("Gets or sets a value specifying whether column headers are printed."), DefaultValue(true)]
		public virtual bool PrintHeader {
			get { return printHeader; }
			set {
				if(PrintHeader == value) return;
				bool prevValue = PrintHeader;
				printHeader = value;
				OnChanged(new BaseOptionChangedEventArgs("PrintHeader", prevValue, PrintHeader));
			}
		}
		[Description("Gets or sets a value specifying whether horizontal grid lines are printed."), DefaultValue(true), XtraSerializableProperty()]
		public virtual bool PrintHorzLines {
			get { return printHorzLines; }
			set {
				if(PrintHorzLines == value) return;
				bool prevValue = PrintHorzLines;
				printHorzLines = value;
				OnChanged(new BaseOptionChangedEventArgs("PrintHorzLines", prevValue, PrintHorzLines));
			}
		}
		[DefaultValue(false), XtraSerializableProperty(), Description("Gets or sets a value specifying whether the preview sections are printed.")]
		public virtual bool PrintPreview {
			get { return printPreview; }
			set {
				if(PrintPreview == value) return;
				bool prevValue = PrintPreview;
				printPreview = value;
				OnChanged(new BaseOptionChangedEventArgs("PrintPreview", prevValue, PrintPreview));
			}
		}
		[DefaultValue(true), XtraSerializableProperty(), Description("Gets or sets a value specifying whether vertical grid lines are printed.")]
		public virtual bool PrintVertLines {
			get { return printVertLines; }
			set {
				if(PrintVertLines == value) return;
				bool prevValue = PrintVertLines;
				printVertLines = value;
				OnChanged(new BaseOptionChangedEventArgs("PrintVertLines", prevValue, PrintVertLines));
			}
		}
		[DefaultValue(false), XtraSerializableProperty(), Description("Gets or sets a value specifying whether print appearances are used when the grid control is printed.")]
		public virtual bool UsePrintStyles {
			get { return usePrintStyles; }
			set {
				if(UsePrintStyles == value) return;
				bool prevValue = UsePrintStyles;
				usePrintStyles = value;
				OnChanged(new BaseOptionChangedEventArgs("UsePrintStyles", prevValue, UsePrintStyles));
			}
		}
		/// <summary>
		/// Copies the base options first, then every print switch of another GridOptionsPrint. The
		/// finally block keeps BeginUpdate and EndUpdate paired on every path: the early return for
		/// a foreign options type, an exception from base.Assign, or normal completion.
		/// </summary>
		public override void Assign(BaseOptions options) {
			BeginUpdate();
			try {
				base.Assign(options);
				// as yields null for null or for any options object that is not a
				// GridOptionsPrint, which ends the method after the base copy.
				GridOptionsPrint opt = options as GridOptionsPrint;
				if(opt == null) return;
				// Fields are written directly instead of through the setters, so no per-property
				// equality check or OnChanged call happens during the batch.
				enableAppearanceOddRow = opt.EnableAppearanceOddRow;
				enableAppearanceEvenRow = opt.EnableAppearanceEvenRow;
				autoWidth = opt.AutoWidth;
				expandAllDetails = opt.ExpandAllDetails;
				expandAllGroups = opt.ExpandAllGroups;
				printDetails = opt.PrintDetails;
				printFilterInfo = opt.PrintFilterInfo;
				printFooter = opt.PrintFooter;
				printGroupFooter = opt.PrintGroupFooter;
				printHeader = opt.PrintHeader;
				printHorzLines = opt.PrintHorzLines;
				printPreview = opt.PrintPreview;
				printVertLines = opt.PrintVertLines;
				usePrintStyles = opt.UsePrintStyles;
			} finally {
				EndUpdate();
			}
		}
		/// <summary>
		/// Rebuilds twelve switches from a bit set. Each switch is true exactly when its bit is
		/// present, so a missing bit turns that switch off, even one that defaults to on. For
		/// example, flags equal to PrintHeader | PrintFooter leave only PrintHeader and PrintFooter
		/// true, with AutoWidth and ExpandAllGroups now false. The two EnableAppearance switches
		/// have no bit and keep their values.
		/// </summary>
		internal void ConvertFromFlags(PrintOptionsFlags flags) {
			// Assignments go through the setters outside any BeginUpdate/EndUpdate pair, so each
			// switch whose value actually changes raises its own OnChanged, in the order listed.
			AutoWidth = (flags & PrintOptionsFlags.AutoWidth) != 0;
			ExpandAllDetails = (flags & PrintOptionsFlags.ExpandAllDetails) != 0;
			ExpandAllGroups = (flags & PrintOptionsFlags.ExpandAllGroups) != 0;
			PrintDetails = (flags & PrintOptionsFlags.PrintDetails) != 0;
			PrintFilterInfo = (flags & PrintOptionsFlags.PrintFilterInfo) != 0;
			PrintFooter = (flags & PrintOptionsFlags.PrintFooter) != 0;
			PrintGroupFooter = (flags & PrintOptionsFlags.PrintGroupFooter) != 0;
			PrintHeader = (flags & PrintOptionsFlags.PrintHeader) != 0;
			PrintHorzLines = (flags & PrintOptionsFlags.PrintHorzLines) != 0;
			PrintPreview = (flags & PrintOptionsFlags.PrintPreview) != 0;
			PrintVertLines = (flags & PrintOptionsFlags.PrintVertLines) != 0;
			UsePrintStyles = (flags & PrintOptionsFlags.UsePrintStyles) != 0;
		}
	}
}

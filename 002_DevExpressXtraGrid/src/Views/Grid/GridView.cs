/*
 * Holds one part of a grid view. It turns a value typed into the auto-filter row into a filter
 * criterion with a caption, and it exposes the view's option groups and layout properties to the
 * designer and the serializer. Most layout setters first force the incoming value into a range or
 * onto a -1 marker. They return early when the result equals the current value, and otherwise
 * store it and call LayoutChanged. The obsolete flag properties act only while IsLoading, handing
 * each flag on to the matching option group. FocusedColumn and LeftCoord close the active editor
 * before they change.
 */
namespace DevExpress.XtraGrid.Views.Grid {
    using DevExpress.XtraGrid;
    using System;
    using DevExpress.Data.Filtering;
    using System.ComponentModel;
    using DevExpress.XtraGrid.Columns;
    using System.Drawing;
    using DevExpress.Utils;
    using DevExpress.XtraEditors.Repository;
    using DevExpress.Utils.Serializing;
    using System.Drawing.Design;
    using System.Xml.Serialization;
    using DevExpress.Utils.Design;
    using DevExpress.Utils.Controls;
    using DevExpress.XtraGrid.Views.Base;
    using DevExpress.XtraGrid.Views.Base.ViewInfo;
    using DevExpress.XtraGrid.Views.Grid.ViewInfo;
    using DevExpress.XtraGrid.Views.Grid.Customization;
    using DevExpress.XtraGrid.Views.Grid.Handler;
    using DevExpress.XtraGrid.Drawing;

    public partial class GridView : ColumnView, IGridDesignTime, DevExpress.Data.IDataControllerRelationSupport, DevExpress.Data.IDataControllerValidationSupport, DevExpress.Accessibility.IAccessibleGrid {
        /// <summary>
        /// Builds the auto-filter entry for a column. A null value, or one whose ToString is empty,
        /// yields ColumnFilterInfo.Empty. The condition is picked in three steps, and the last one
        /// that applies wins. First the column's own condition is used, with Default becoming Like.
        /// Then check, date, lookup and image-combo editors force Equals. Finally, DisplayText
        /// filter mode forces Like again. Example: a text-edited column "Name" with the value "Jo"
        /// gives Like "Jo%", a prefix match.
        /// </summary>
        ColumnFilterInfo CreateFilterRowInfo(GridColumn column, object _value) {
            // The string form is computed once; it serves both the empty test and the Like
            // pattern.
            string sValue = _value == null ? null : _value.ToString();
            if(_value == null || sValue == String.Empty) {
                return ColumnFilterInfo.Empty;
            }
            // The editor looked up for the auto-filter row handle and this column is what decides
            // the condition below.
            RepositoryItem item = GetRowCellRepositoryItem(GridControl.AutoFilterRowHandle, column);
            AutoFilterCondition condition = column.OptionsFilter.AutoFilterCondition;
            if(condition == AutoFilterCondition.Default) condition = AutoFilterCondition.Like;
            // For these editor types the condition becomes Equals even when the column asks for
            // Like.
            if(item is RepositoryItemCheckEdit || item is RepositoryItemDateEdit || item is RepositoryItemLookUpEdit || item is RepositoryItemImageComboBox) {
                condition = AutoFilterCondition.Equals;
            }
            // This check runs after the editor test, so a lookup column filtered by display text
            // still ends up with Like.
            if(column.GetFilterMode() == ColumnFilterMode.DisplayText) condition = AutoFilterCondition.Like;
            CriteriaOperator op;
            // Equals compares against the typed object itself, such as a bool or a DateTime. Like
            // uses the string form with "%" appended, so the value 5 becomes the pattern "5%".
            if(condition == AutoFilterCondition.Equals) op = new BinaryOperator(column.FieldName, _value, BinaryOperatorType.Equal);
            else op = new BinaryOperator(column.FieldName, sValue + "%", BinaryOperatorType.Like);
            // The result carries the criteria string, the caption text, the raw value and the
            // AutoFilter type together.
            return new ColumnFilterInfo(op.ToString(), GetAutoFilterDisplayText(column, _value, condition), _value, ColumnFilterType.AutoFilter);
        }

        /// <summary>
        /// Produces "[Caption] = 'text'" for Equals and "[Caption] ~ 'text'" for every other
        /// condition. Example: caption "City", condition Like and display text "Lon" give "[City] ~
        /// 'Lon'". The value is shown through GetFilterDisplayTextByColumn, not through a raw
        /// ToString.
        /// </summary>
        string GetAutoFilterDisplayText(GridColumn column, object _value, AutoFilterCondition condition) {
            string valueDisplayText = GetFilterDisplayTextByColumn(column, _value);
            string description = string.Format("{0} '{1}'", ((condition == AutoFilterCondition.Equals) ? "=" : "~"), valueDisplayText);
            return string.Format("[{0}] {1}", column.Caption, description);
        }


        #region Design
        /// <summary>
        /// The component model finds ShouldSerializeX methods by name to decide whether property X
        /// is persisted. Each such method here hands that decision to the option object's
        /// ShouldSerializeCore and passes this view.
        /// </summary>
        internal bool ShouldSerializeOptionsBehavior() { return this.OptionsBehavior.ShouldSerializeCore(this); }
        /// <summary>
        /// Hides the base property and casts the base options object with "as", so the result is
        /// null if that object is not a GridOptionsBehavior.
        /// </summary>
        [ DesignerSerializationVisibility(DesignerSerializationVisibility.Content) ,
        XtraSerializableProperty(XtraSerializationVisibility.Content, XtraSerializationFlags.DefaultValue) ,
        Description("Provides access to the view's behavior options."), Category(CategoryName.Options) ]
        public new GridOptionsBehavior OptionsBehavior { get { return base.OptionsBehavior as GridOptionsBehavior; } }


        private bool ShouldSerializeOptionsHint() { return OptionsHint.ShouldSerializeCore(this); }
        /// <summary>
        /// Read-only and backed by this class's own field. Content visibility makes the designer
        /// write the object's inner properties instead of replacing the object.
        /// </summary>
        [ Description("Provides access to the view's hint options."),
        XtraSerializableProperty(XtraSerializationVisibility.Content, XtraSerializationFlags.DefaultValue) ,
        Category(CategoryName.Options), DesignerSerializationVisibility(DesignerSerializationVisibility.Content) ]
        public GridOptionsHint OptionsHint { get { return _optionsHint; } }

        private bool ShouldSerializeOptionsDetail() { return OptionsDetail.ShouldSerializeCore(this); }
        [ Description("Provides access to the view's master-detail options."),
        XtraSerializableProperty(XtraSerializationVisibility.Content, XtraSerializationFlags.DefaultValue) ,
        Category(CategoryName.Options), DesignerSerializationVisibility(DesignerSerializationVisibility.Content) ]
        public GridOptionsDetail OptionsDetail { get { return _optionsDetail; } }

        private bool ShouldSerializeOptionsCustomization() { return OptionsCustomization.ShouldSerializeCore(this); }
        [ Description("Provides access to the view's customization options."),
        XtraSerializableProperty(XtraSerializationVisibility.Content, XtraSerializationFlags.DefaultValue) ,
        Category(CategoryName.Options), DesignerSerializationVisibility(DesignerSerializationVisibility.Content) ]
        public GridOptionsCustomization OptionsCustomization { get { return _optionsCustomization; } }

        private bool ShouldSerializeOptionsNavigation() { return OptionsNavigation.ShouldSerializeCore(this); }
        [ Description("Gets options regarding cell navigation."),
        XtraSerializableProperty(XtraSerializationVisibility.Content, XtraSerializationFlags.DefaultValue) ,
        Category(CategoryName.Options), DesignerSerializationVisibility(DesignerSerializationVisibility.Content) ]
        public GridOptionsNavigation OptionsNavigation { get { return _optionsNavigation; } }
        
        private bool ShouldSerializeOptionsSelection() { return OptionsSelection.ShouldSerializeCore(this); }
        /// <summary>
        /// Like OptionsBehavior, this casts the base object and yields null for any other options
        /// type.
        /// </summary>
        [ Description("Provides access to the view's selection options."),
        XtraSerializableProperty(XtraSerializationVisibility.Content, XtraSerializationFlags.DefaultValue) ,
        Category(CategoryName.Options), DesignerSerializationVisibility(DesignerSerializationVisibility.Content) ]
        public new GridOptionsSelection OptionsSelection { get { return base.OptionsSelection as GridOptionsSelection; } }

        private bool ShouldSerializeOptionsView() { return OptionsView.ShouldSerializeCore(this); }
        /// <summary>
        /// Also reached through a cast of the base options object. Only this option group carries a
        /// serialization id attribute.
        /// </summary>
        [ Description("Provides access to the view's display options."),
        XtraSerializableProperty(XtraSerializationVisibility.Content, XtraSerializationFlags.DefaultValue), XtraSerializablePropertyId(4) ,
        Category(CategoryName.Options), DesignerSerializationVisibility(DesignerSerializationVisibility.Content) ]
        public new GridOptionsView OptionsView { get { return base.OptionsView as GridOptionsView; } }
        
        private bool ShouldSerializeOptionsMenu() { return OptionsMenu.ShouldSerializeCore(this); }
        [ Description("Provides access to the view's menu options."),
        XtraSerializableProperty(XtraSerializationVisibility.Content, XtraSerializationFlags.DefaultValue) ,
        Category(CategoryName.Options), DesignerSerializationVisibility(DesignerSerializationVisibility.Content) ]
        public GridOptionsMenu OptionsMenu { get { return _optionsMenu; } }

        private bool ShouldSerializeOptionsPrint() { return OptionsPrint.ShouldSerializeCore(this); }
        [ Description("Provides access to the view's printing options."),
        XtraSerializableProperty(XtraSerializationVisibility.Content, XtraSerializationFlags.DefaultValue) ,
        Category(CategoryName.Options), DesignerSerializationVisibility(DesignerSerializationVisibility.Content) ]
        public GridOptionsPrint OptionsPrint { get { return _optionsPrint; } }

        /// <summary>
        /// The value is clamped to 1..12, so 0 becomes 1 and 20 becomes 12. The equality test comes
        /// after the clamp, so setting 15 when the width is already 12 does not trigger a layout.
        /// </summary>
        [ XtraSerializableProperty, DefaultValue(2) ,
        Description("Gets or sets the width of frozen panel separators."), Category(CategoryName.Appearance) ]
        public virtual int FixedLineWidth { get { return fixedLineWidth; } 
            set { 
                if(value < 1) value = 1;
                if(value > 12) value = 12;
                if(FixedLineWidth == value) return;
                fixedLineWidth = value;
                LayoutChanged();
            }
        }

        /// <summary>
        /// Any value below 4, negatives included, becomes -1 (the default). Example: 3 becomes -1,
        /// while 4 and above are stored as given, with no upper limit.
        /// </summary>
        [ XtraSerializableProperty, DefaultValue(-1) ,
        Description("Gets or sets the width of the row indicator panel."), Category(CategoryName.Appearance) ]
        public virtual int IndicatorWidth { get { return indicatorWidth; } 
            set { 
                if(value < 4) value = -1;
                if(IndicatorWidth == value) return;
                indicatorWidth = value;
                LayoutChanged();
            }
        }

        /// <summary>
        /// Values below -1 become -1, while 0 and positive heights are stored unchanged.
        /// </summary>
        [ XtraSerializableProperty, DefaultValue(-1) ,
        Description("Gets or sets the column header row height."), Category(CategoryName.Appearance) ]
        public virtual int ColumnPanelRowHeight { get { return columnPanelRowHeight; } 
            set { 
                if(value < -1) value = -1;
                if(ColumnPanelRowHeight == value) return;
                columnPanelRowHeight = value;
                LayoutChanged();
            }
        }

        /// <summary>
        /// The value is clamped to 0..100, so -3 becomes 0 and 250 becomes 100.
        /// </summary>
        [ XtraSerializableProperty, DefaultValue(0) ,
        Description("Gets or sets the distance between rows."), Category(CategoryName.Appearance) ]
        public virtual int RowSeparatorHeight { get { return rowSeparatorHeight; } 
            set { 
                if(value < 0) value = 0;
                if(value > 100) value = 100;
                if(RowSeparatorHeight == value) return;
                rowSeparatorHeight = value;
                LayoutChanged();
            }
        }

        /// <summary>
        /// Uses the same rule as ColumnPanelRowHeight: values below -1 become -1, and 0 is kept.
        /// </summary>
        [ XtraSerializableProperty, DefaultValue(-1) ,
        Description("Gets or sets the height of the  view footer."), Category(CategoryName.Appearance) ]
        public virtual int FooterPanelHeight { get { return footerPanelHeight; } 
            set { 
                if(value < -1) value = -1;
                if(FooterPanelHeight == value) return;
                footerPanelHeight = value;
                LayoutChanged();
            }
        }

        /// <summary>
        /// No validation is done; any enum value is stored as given, and a change relayouts the
        /// view.
        /// </summary>
        [ XtraSerializableProperty, DefaultValue(ScrollVisibility.Auto) ,
        Description("Gets or sets a value specifying when the horizontal scrollbar should be displayed. "), Category(CategoryName.Behavior) ]
        public ScrollVisibility HorzScrollVisibility { get { return horzScrollVisibility; } 
            set { 
                if(HorzScrollVisibility == value) return;
                horzScrollVisibility = value;
                LayoutChanged();
            }
        }

        [ XtraSerializableProperty, DefaultValue(ScrollVisibility.Auto) ,
        Description("Gets or sets a value specifying when the view's vertical scrollbar is visible."), Category(CategoryName.Behavior) ]
        public ScrollVisibility VertScrollVisibility { get { return vertScrollVisibility; } 
            set { 
                if(VertScrollVisibility == value) return;
                vertScrollVisibility = value;
                LayoutChanged();
            }
        }

        /// <summary>
        /// Negative values become -1 and 0 is kept. Unlike GroupRowHeight, there is no upper limit.
        /// </summary>
        [ XtraSerializableProperty, DefaultValue(-1) ,
        Description("Gets or sets the height of cells within data rows."), Category(CategoryName.Appearance) ]
        public int RowHeight { get { return rowHeight;} 
            set { 
                if(value < 0) value = -1;
                if(RowHeight == value) return;
                rowHeight = value;
                LayoutChanged();
            }
        }

        /// <summary>
        /// Negative values become -1 and values above 100 become 100, so 150 is stored as 100.
        /// </summary>
        [ XtraSerializableProperty, DefaultValue(-1) ,
        Description("Gets or sets the height of group rows."), Category(CategoryName.Appearance) ]
        public int GroupRowHeight { get { return groupRowHeight; } 
            set { 
                if(value < 0) value = -1;
                if(value > 100) value = 100;
                if(GroupRowHeight == value) return;
                groupRowHeight = value;
                LayoutChanged();
            }
        }

        /// <summary>
        /// Reads always return 7, and assignments are ignored. The property is hidden from the
        /// designer and from editor browsing.
        /// </summary>
        [ DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false), EditorBrowsable(EditorBrowsableState.Never), Obsolete("The Customization form can be resized at runtime. Use the CustomizationFormBounds property to specify the size of the form, in pixels.") ]
        public int CustomizationRowCount { get { return 7; } set {; } }

        /// <summary>
        /// The value is not checked for null; any change of string triggers a layout.
        /// </summary>
        [ DefaultValue("{0}: [#image]{1} {2}"), XtraSerializableProperty,
        Description("Gets or sets the text pattern for group rows."), Category(CategoryName.Appearance),
        Localizable(true) ]
        public string GroupFormat { get { return groupFormat; } 
            set { 
                if(GroupFormat != value) {
                    groupFormat = value;
                    LayoutChanged();
                }
            }
        }

        /// <summary>
        /// The string is stored as given, with no null handling, and a change relayouts the view.
        /// </summary>
        [ Localizable(true), DefaultValue(""), XtraSerializableProperty,
        Description("Gets or sets the name of the child level whose grouping state is displayed by the joined group panel."), Category(CategoryName.Appearance) ]
        public string ChildGridLevelName { get { return childGridLevelName; } 
            set { 
                if(ChildGridLevelName == value) return;
                childGridLevelName = value;
                LayoutChanged();
            }
        }

        /// <summary>
        /// Null is turned into "", so the getter returns "" rather than null after such an
        /// assignment. A change here does not call LayoutChanged.
        /// </summary>
        [ DefaultValue(""), TypeConverter("DevExpress.XtraGrid.TypeConverters.FieldNameTypeConverter, DevExpress.XtraGrid3.Design"), XtraSerializableProperty,
        Description("Gets or sets the field whose values are displayed within the vertical scrollbar's tooltip."), Category(CategoryName.Appearance),
        Localizable(true) ]
        public string VertScrollTipFieldName { get { return vertScrollTipFieldName; } 
            set { 
                if(value == null) value = "";
                if(VertScrollTipFieldName == value) return;
                vertScrollTipFieldName = value;
            }
        }

        /// <summary>
        /// Null is turned into "". On every change previewFieldHandle is reset to -1, which
        /// discards any handle derived from the old field name before the view relayouts.
        /// </summary>
        [ DefaultValue(""), XtraSerializableProperty, 
        TypeConverter("DevExpress.XtraGrid.TypeConverters.FieldNameTypeConverter, DevExpress.XtraGrid3.Design"), 
        Description("Gets or sets the name of the field whose values are displayed within preview sections."), Category(CategoryName.Appearance),
        Localizable(true) ]
        public string PreviewFieldName { get { return previewFieldName; } 
            set { 
                if(value == null) value = "";
                if(PreviewFieldName == value) return;
                previewFieldName = value;
                previewFieldHandle = -1;
                LayoutChanged();
            }
        }

        /// <summary>
        /// A read-only collection that the designer neither shows nor serializes.
        /// </summary>
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public GroupSummarySortInfoCollection GroupSummarySortInfo { get { return groupSummarySortInfo; } }

        /// <summary>
        /// Null is not turned into ""; null and "" count as different values and both trigger a
        /// layout.
        /// </summary>
        [ XtraSerializableProperty, 
        Description("Gets or sets the text displayed within the group panel."), Category(CategoryName.Appearance),
        Localizable(true), DefaultValue("") ]
        public string GroupPanelText { get { return groupPanelText; } 
            set {               
                if(GroupPanelText == value) return;
                groupPanelText = value;
                LayoutChanged();
            }
        }

        /// <summary>
        /// Compared and stored like GroupPanelText; a change relayouts the view.
        /// </summary>
        [ XtraSerializableProperty, Category(CategoryName.Appearance),
        Description("Gets or sets the text displayed within the new item row."), Localizable(true), DefaultValue("") ]
        public string NewItemRowText { get { return newItemRowText; } 
            set {               
                if(NewItemRowText == value) return;
                newItemRowText = value;
                LayoutChanged();
            }
        }

        /// <summary>
        /// Any enum value is accepted; the comparison puts value first, and a change relayouts the
        /// view.
        /// </summary>
        [ XtraSerializableProperty, 
        Description("Gets or sets which groups display footers."), Category(CategoryName.Appearance), DefaultValue(GroupFooterShowMode.VisibleIfExpanded) ]
        public GroupFooterShowMode GroupFooterShowMode { get { return groupFooterShowMode; } 
            set {
                if(value == GroupFooterShowMode) return;
                groupFooterShowMode = value;
                LayoutChanged();
            }
        }

        /// <summary>
        /// Values below 1 become -1, so 0 and -5 both become -1. The test compares the field
        /// directly rather than the property.
        /// </summary>
        [ XtraSerializableProperty, DefaultValue(-1), 
        Description("Gets or sets the number of text lines within preview sections."), Category(CategoryName.Appearance) ]
        public int PreviewLineCount { get { return previewLineCount; } 
            set { 
                if(value < 1) value = -1;
                if(previewLineCount != value) {
                    previewLineCount = value;
                    LayoutChanged();
                }
            }
        }
         
        /// <summary>
        /// The getter always returns None. The setter acts only while IsLoading and spreads the
        /// flags over several groups. The RowAutoHeight bit goes to OptionsView and the MultiSelect
        /// bit goes to OptionsSelection. Behavior, detail, navigation and customization each
        /// convert the full flag set themselves. Outside loading, an assignment has no effect.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false),
         Obsolete("You must use the OptionsBehavior, OptionsNavigation, OptionsDetail, OptionsSelection, OptionsCustomization properties instead")
        ]
        public BehaviorOptionsFlags BehaviorOptions { 
            get { 
                return BehaviorOptionsFlags.None;
            } 
            set { 
                if(IsLoading) {
                    OptionsBehavior.ConvertFromFlags(value);
                    OptionsView.RowAutoHeight = ((value & BehaviorOptionsFlags.RowAutoHeight) != BehaviorOptionsFlags.None);
                    OptionsSelection.MultiSelect = ((value & BehaviorOptionsFlags.MultiSelect) != BehaviorOptionsFlags.None);
                    OptionsDetail.ConvertFromFlags(value);
                    OptionsNavigation.ConvertFromFlags(value);
                    OptionsCustomization.ConvertFromFlags(value);
                } 
            } 
        }
      
        /// <summary>
        /// Reads return None; while loading, the flags are converted into OptionsPrint.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false),
         Obsolete("You must use the OptionsPrint property instead")
        ]
        public PrintOptionsFlags PrintOptions { 
            get { 
                return PrintOptionsFlags.None;
            } 
            set { 
                if(IsLoading) {
                    OptionsPrint.ConvertFromFlags(value);
                }
          } 
        }

        /// <summary>
        /// Reads return None; while loading, the flags are converted into OptionsView.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false),
         Obsolete("You must use the OptionsView property instead")
        ]
        public ViewOptionsFlags ViewOptions { 
            get { 
                return ViewOptionsFlags.None;
            } 
            set { 
                if(IsLoading) {
                    OptionsView.ConvertFromFlags(value);
                }
           } 
        }

        /// <summary>
        /// Reads return None; while loading, the flags are converted into OptionsMenu.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false),
         Obsolete("You must use the OptionsMenu property instead")]
        public MenuOptionsFlags MenuOptions { 
            get { 
                return MenuOptionsFlags.None;
            } 
            set { 
                if(IsLoading) {
                    OptionsMenu.ConvertFromFlags(value);
                }
            } 
        }

        /// <summary>
        /// Returns this view's own style collection. The designer edits it through the named style
        /// editor and serializes its contents.
        /// </summary>
        [ DesignerSerializationVisibility(DesignerSerializationVisibility.Content), Browsable(false), Category(CategoryName.Appearance) ]
        [ Editor("DevExpress.XtraGrid.Utils.GridStylesEditor, DevExpress.XtraGrid3.Design", typeof(UITypeEditor)) ]
        public override ViewStyles ViewStyles { get { return viewStyles; } }

        /// <summary>
        /// Negative values become -1. The value is stored directly, with no equality test and no
        /// layout call.
        /// </summary>
        [XtraSerializableProperty, DefaultValue(-1), Category(CategoryName.Behavior),
        Description("Gets or sets the number of data rows whose contents are processed to apply best fit to columns.")]
        public int BestFitMaxRowCount { get { return bestFitMaxRowCount; } 
            set{
                if(value < 0) value = -1;
                bestFitMaxRowCount = value;
            }
        }

        /// <summary>
        /// True only in GridState.Normal.
        /// </summary>
        [ Browsable(false) ]
        public override bool IsDefaultState { get { return State == GridState.Normal; } }
        /// <summary>
        /// Only GridState.ColumnDragging counts as dragging.
        /// </summary>
        [ Browsable(false) ]
        public override bool IsDraggingState {  get {
            if(State == GridState.ColumnDragging) {
                return true;
            }
            return false;
        }
        }
        /// <summary>
        /// Column, row-detail and row sizing all count as sizing states.
        /// </summary>
        [ Browsable(false) ]
        public override bool IsSizingState { get { return State == GridState.ColumnSizing || State == GridState.RowDetailSizing || State == GridState.RowSizing; } }
        /// <summary>
        /// Editing is tied to GridState.Editing, not to whether an editor object exists.
        /// </summary>
        [ Browsable(false) ]
        public override bool IsEditing { get { return State == GridState.Editing; } }

        /// <summary>
        /// The bounds are persisted only when they are not Rectangle.Empty.
        /// </summary>
        private bool ShouldSerializeCustomizationFormBounds() { return !CustomizationFormBounds.IsEmpty; }
        /// <summary>
        /// For a non-empty rectangle, a width below 200 is stored as 0 and a height below 100 as 0.
        /// The location is passed through ControlUtils.CalcLocation with a size of at least
        /// 200x100. Example: (10,10,150,300) is stored with width 0 and height 300, and its
        /// location is computed against the size 200x300.
        /// </summary>
        [ Browsable(false) ]
        [ XtraSerializableProperty ]
        public Rectangle CustomizationFormBounds { get { return customizationFormBounds; }
            set { 
                // Rectangle.Empty skips this adjustment and is stored as is, which clears the
                // saved bounds.
                if(value != Rectangle.Empty) {
                    // This first size is overwritten in both dimensions below; the minimums come
                    // from the adjusted width and height.
                    Size minSize = value.Size;
                    if(value.Width < 200) value.Width = 0;
                    if(value.Height < 100) value.Height = 0;
                    minSize.Width = Math.Max(200, value.Width);
                    minSize.Height = Math.Max(100, value.Height);
                    value.Location = ControlUtils.CalcLocation(value.Location, value.Location, minSize);
                }
                if(CustomizationFormBounds == value) return;
                customizationFormBounds = value;
                // Zero dimensions are replaced by the open form's current size only for the bounds
                // being applied. The stored customizationFormBounds keeps the zeros.
                if(CustomizationForm != null && !value.IsEmpty) {
                    if(value.Width == 0) value.Width = CustomizationForm.Bounds.Width;
                    if(value.Height == 0) value.Height = CustomizationForm.Bounds.Height;
                    CustomizationForm.Bounds = value; 
                }
            } 
        }
        [ Browsable(false) ]
        public CustomizationForm CustomizationForm { get { return customizationForm; } }

        /// <summary>
        /// Negative values become 0, and a change relayouts the view.
        /// </summary>
        [ DefaultValue(0), Category(CategoryName.Behavior),
        Description("Gets or sets the value indicating which detail level is processed by default.") ]
        public virtual int DefaultRelationIndex { get { return defaultRelationIndex; } 
            set {
                if(value < 0) value = 0;
                if(DefaultRelationIndex == value) return;
                defaultRelationIndex = value;
                LayoutChanged();
            }
        }

        /// <summary>
        /// The getter returns null unless the view is in the Editing state and an active editor
        /// exists. The setter always hands the value on to the base.
        /// </summary>
        [ Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public override object EditingValue {
            get { 
                if(!IsEditing || ActiveEditor == null) return null;
                return base.EditingValue;
            }
            set { base.EditingValue = value; }
        }
        /// <summary>
        /// When the value changes, the steps run in this order. The active editor is closed, the
        /// new column is stored and scrolled into view unless it is null, and cell view info is
        /// refreshed for the old and new cells. Only then is DoFocusedColumnChanged raised with the
        /// previous and new column.
        /// </summary>
        [ Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public override GridColumn FocusedColumn { get { return fFocusedColumn; } 
            set { if(FocusedColumn == value) return;
                GridColumn prevFocusedColumn = fFocusedColumn;
                CloseEditor();
                fFocusedColumn = value;
                if(value != null) MakeColumnVisible(value);
                // The old cell is refreshed only if that column still belongs to a view.
                if(prevFocusedColumn != null && prevFocusedColumn.View != null) UpdateCellViewInfo(FocusedRowHandle, prevFocusedColumn, BaseViewInfo.EmptyPoint);
                UpdateCellViewInfo(FocusedRowHandle, fFocusedColumn, BaseViewInfo.EmptyPoint);
                DoFocusedColumnChanged(prevFocusedColumn, FocusedColumn);
            } 
        }

        /// <summary>
        /// All three must hold: master view mode is enabled, detail buttons are shown, and a detail
        /// info is found for InvalidRowHandle.
        /// </summary>
        [Browsable(false)]
        public bool IsShowDetailButtons { get {
            return OptionsDetail.EnableMasterViewMode && OptionsView.ShowDetailButtons && GetDetailInfo(InvalidRowHandle, true) != null;
        } }

        /// <summary>
        /// With ColumnAutoWidth on, the offset always reads 0. Otherwise the setter clamps the
        /// value to 0..(CalcHScrollRange() - ColumnPanelWidth). Example: a range of 1000 and a
        /// panel of 600 turn 700 into 400 and -5 into 0. The upper clamp runs first, so a negative
        /// upper bound still ends at 0. A change closes the editor before the offset is stored and
        /// DoLeftCoordChanged runs.
        /// </summary>
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public int LeftCoord { 
            get { 
                if(OptionsView.ColumnAutoWidth) return 0;
                return leftCoord; 
            } 
            set { 
                if(value > CalcHScrollRange() - ViewInfo.ViewRects.ColumnPanelWidth) 
                    value = CalcHScrollRange() - ViewInfo.ViewRects.ColumnPanelWidth;
                if(value < 0 || OptionsView.ColumnAutoWidth) value = 0;
                if(LeftCoord != value) {
                    CloseEditor();
                    leftCoord = value;
                    DoLeftCoordChanged();
                }
            } 
        }

        /// <summary>
        /// Returns 14 while there is no ViewInfo. Otherwise it returns the plus-minus button width
        /// plus 8, so a 9-pixel button gives 17.
        /// </summary>
        [Browsable(false)]
        public virtual int LevelIndent { get { 
            if(ViewInfo == null) return 14;
            return ViewInfo.PlusMinusButtonSize.Width + 8;
        } }

        /// <summary>
        /// Non-null only in the ColumnDown state, where the column is taken from the handler's
        /// down-point hit info.
        /// </summary>
        [Browsable(false)]
        public GridColumn PressedColumn { get { return State == GridState.ColumnDown ? Handler.DownPointHitInfo.Column : null; } }

        /// <summary>
        /// The preview indent is fixed at 20.
        /// </summary>
        [Browsable(false)]
        public virtual int PreviewIndent { get { return 20; } }

        /// <summary>
        /// Hides the base property. The value is clamped to 0..RowCount-1, and with no rows the
        /// upper clamp gives -1, which the lower clamp then turns into 0. requireCheckTopRowIndex
        /// is cleared before the value, after CheckTopRowIndex adjusts it, is passed to
        /// InternalSetTopRowIndex.
        /// </summary>
        [ Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public new int TopRowIndex { get { return topRowIndex; } 
            set { 
                if(value >= RowCount) value = RowCount - 1;
                if(value < 0) value = 0;
                if(value == TopRowIndex) return;
                requireCheckTopRowIndex = false;
                InternalSetTopRowIndex(CheckTopRowIndex(value));
            }
        }
        #endregion
    }
}

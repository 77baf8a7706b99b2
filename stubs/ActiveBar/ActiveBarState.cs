// Stand-in for the ActiveBar control's persisted state (the OcxState blob of a form's .resx): the
// bands and tools the bar starts with, as plain text, one entry a line:
//   Band <name> [Top|Bottom|Left|Right]   a band docked on that side (Top if none is given)
//   Tool <name> [caption]                 a tool; after a Band line it is also shown in that band
// In a .resx: <data name="abMain.OcxState" type="ActiveBar.ActiveBarState, ActiveBar">
//               <value>Band Main Top
// Tool toolExpandAll Expand All</value></data>
using System;
using System.ComponentModel;
using System.Globalization;
using System.IO;

namespace ActiveBar
{
    [TypeConverter(typeof(ActiveBarState.LayoutConverter))]
    public class ActiveBarState : System.Windows.Forms.AxHost.State
    {
        public ActiveBarState(string layout)
            : base(new MemoryStream(), 1, false, null)
        {
            this.Layout = layout ?? "";
        }

        public string Layout { get; private set; }

        /// <summary>
        /// Reads the state from its layout text, as a .resx entry holds it.
        /// </summary>
        public class LayoutConverter : TypeConverter
        {
            public override bool CanConvertFrom(ITypeDescriptorContext context, Type sourceType)
            {
                return sourceType == typeof(string) || base.CanConvertFrom(context, sourceType);
            }

            public override object ConvertFrom(ITypeDescriptorContext context, CultureInfo culture, object value)
            {
                string text = value as string;
                return text != null ? new ActiveBarState(text) : base.ConvertFrom(context, culture, value);
            }
        }
    }
}

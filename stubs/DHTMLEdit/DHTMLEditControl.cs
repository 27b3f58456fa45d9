// Stands in for the DHTML editing ActiveX control (coclass DHTMLEDLib.DHTMLEditClass), which is not
// on this machine: a text box that shows and edits the document's HTML source. The AxHost stand-in
// creates it by the control's Guid.
namespace AxDHTMLEDLib
{
    using System;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using DHTMLEDLib;

    [Guid("2d360200-fff5-11d1-8d03-00a0c959bc0a")]
    internal class DHTMLEditControl : TextBox, IDHTMLEdit
    {
        /// <summary>
        /// The sink a ConnectionPointCookie connected, or null.
        /// </summary>
        internal _DHTMLEditEvents Sink;

        public DHTMLEditControl()
        {
            this.Multiline = true;
            this.ScrollBars = System.Windows.Forms.ScrollBars.Both;
        }

        public string DocumentHTML
        {
            get
            {
                return this.Text;
            }
            set
            {
                this.Text = value;
                this.Modified = false;
                if (this.Sink != null)
                {
                    this.Sink.DocumentComplete();
                }
            }
        }

        public bool IsDirty
        {
            get { return this.Modified; }
        }

        public bool Busy
        {
            get { return false; }
        }

        public DHTMLEDITCMDF QueryStatus(DHTMLEDITCMDID cmdID)
        {
            return DHTMLEDITCMDF.DECMDF_NOTSUPPORTED;
        }

        // Settings kept as set; the plain text view does not use them.
        public bool ActivateApplets { get; set; }
        public bool ActivateActiveXControls { get; set; }
        public bool ActivateDTCs { get; set; }
        public bool ShowDetails { get; set; }
        public bool ShowBorders { get; set; }
        public DHTMLEDITAPPEARANCE Appearance { get; set; }
        public bool Scrollbars { get; set; }
        public DHTMLEDITAPPEARANCE ScrollbarAppearance { get; set; }
        public bool SourceCodePreservation { get; set; }
        public bool AbsoluteDropMode { get; set; }
        public int SnapToGridX { get; set; }
        public int SnapToGridY { get; set; }
        public bool SnapToGrid { get; set; }
        public string BaseURL { get; set; }
        public bool UseDivOnCarriageReturn { get; set; }
        public bool BrowseMode { get; set; }

        // Nothing here calls these; a text box has no document object, commands, files or printing.
        public mshtml.IHTMLDocument2 DOM { get { throw new NotSupportedException(); } }
        public string CurrentDocumentPath { get { throw new NotSupportedException(); } }
        public string DocumentTitle { get { throw new NotSupportedException(); } }
        public object ExecCommand(DHTMLEDITCMDID cmdID, OLECMDEXECOPT cmdexecopt, ref object pInVar) { throw new NotSupportedException(); }
        public void SetContextMenu(ref object menuStrings, ref object menuStates) { throw new NotSupportedException(); }
        public void NewDocument() { throw new NotSupportedException(); }
        public void LoadURL(string url) { throw new NotSupportedException(); }
        public string FilterSourceCode(string sourceCodeIn) { throw new NotSupportedException(); }
        public void LoadDocument(ref object pathIn, ref object promptUser) { throw new NotSupportedException(); }
        public void SaveDocument(ref object pathIn, ref object promptUser) { throw new NotSupportedException(); }
        public void PrintDocument(ref object withUI) { throw new NotSupportedException(); }
    }
}

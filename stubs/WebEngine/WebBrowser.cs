// Stand-in for the browser engine behind System.Windows.Forms.WebBrowser under Mono. Mono has no
// engine on this machine (Debian has no gluezilla); Mono.WebBrowser.Manager loads this assembly,
// mono-webkit, when MONO_BROWSER_ENGINE is "webkit", and creates Mono.WebKit.WebBrowser. Nothing is
// fetched or rendered: every load finishes at once with an empty document, whose Write keeps the
// text written. The members that nothing reaches stay empty.
using System;
using Mono.WebBrowser;
using Mono.WebBrowser.DOM;

namespace Mono.WebKit
{
    public class WebBrowser : IWebBrowser
    {
        private readonly WebDocument page = new WebDocument();
        private readonly WebNavigation history;
        private bool loaded;

        public WebBrowser()
        {
            history = new WebNavigation(this);
        }

        /// <summary>Ends a load of the address with an empty document.</summary>
        internal void FinishLoad(string address)
        {
            page.Clear();
            LoadFinished?.Invoke(this, new LoadFinishedEventArgs(address));
        }

        /// <summary>
        /// Ignores the handle and size and creates no native view; it only sets the flag that
        /// Initialized reports.
        /// </summary>
        public bool Load(IntPtr handle, int width, int height)
        {
            loaded = true;
            return true;
        }

        public bool Initialized => loaded;
        public IDocument Document => page;
        public INavigation Navigation => history;
        public IWindow Window => null;
        public bool Offline { get; set; }

        public void Activate() { }
        public void Deactivate() { }
        public void ExecuteScript(string script) { }
        public void FocusIn(FocusOption focus) { }
        public void FocusOut() { }
        public void Render(byte[] data) { }
        public void Render(string html) { }
        public void Render(string html, string uri, string contentType) { }
        public void Resize(int width, int height) { }
        public void Shutdown() { }

        public event LoadFinishedEventHandler LoadFinished;
        public event AlertEventHandler Alert { add { } remove { } }
        public event ContextMenuEventHandler ContextMenuShown { add { } remove { } }
        public event CreateNewWindowEventHandler CreateNewWindow { add { } remove { } }
        public event EventHandler Focus { add { } remove { } }
        public event NodeEventHandler KeyDown { add { } remove { } }
        public event NodeEventHandler KeyPress { add { } remove { } }
        public event NodeEventHandler KeyUp { add { } remove { } }
        public event LoadCommitedEventHandler LoadCommited { add { } remove { } }
        public event LoadStartedEventHandler LoadStarted { add { } remove { } }
        public event NodeEventHandler MouseClick { add { } remove { } }
        public event NodeEventHandler MouseDoubleClick { add { } remove { } }
        public event NodeEventHandler MouseDown { add { } remove { } }
        public event NodeEventHandler MouseEnter { add { } remove { } }
        public event NodeEventHandler MouseLeave { add { } remove { } }
        public event NodeEventHandler MouseMove { add { } remove { } }
        public event NodeEventHandler MouseUp { add { } remove { } }
        public event NavigationRequestedEventHandler NavigationRequested { add { } remove { } }
        public event ProgressChangedEventHandler ProgressChanged { add { } remove { } }
        public event SecurityChangedEventHandler SecurityChanged { add { } remove { } }
        public event StatusChangedEventHandler StatusChanged { add { } remove { } }
    }

    /// <summary>Keeps the address it is sent to; each load finishes at once.</summary>
    internal class WebNavigation : INavigation
    {
        private readonly WebBrowser browser;
        private string address;

        public WebNavigation(WebBrowser browser)
        {
            this.browser = browser;
        }

        public void Go(string url)
        {
            address = url;
            browser.FinishLoad(address);
        }

        public void Reload(ReloadOption option)
        {
            // Before any Go the address is still null, so this raises LoadFinished with a null
            // address.
            browser.FinishLoad(address);
        }

        public void Reload() => Reload(ReloadOption.None);

        /// <summary>
        /// This overload neither records the address nor raises LoadFinished, unlike Go(string)
        /// above, so a caller that passes load flags never sees the load end.
        /// </summary>
        public void Go(string url, LoadFlags flags) { }
        public void Go(int index) { }
        public void Go(int index, bool relative) { }
        /// <summary>
        /// No list of visited addresses is kept, only the last one, so Back and Forward always
        /// report false and HistoryCount stays 0.
        /// </summary>
        public bool Back() => false;
        public bool Forward() => false;
        public void Home() { }
        public void Stop() { }
        public bool CanGoBack => false;
        public bool CanGoForward => false;
        public int HistoryCount => 0;
    }

    /// <summary>The browser's one document: it keeps the text written since the last load.</summary>
    internal class WebDocument : IDocument
    {
        private string written = "";

        internal void Clear()
        {
            written = "";
        }

        /// <summary>
        /// Text is appended until the next load's Clear, but Body, DocumentElement and Value still
        /// return null, so what is written cannot be read back through the DOM members.
        /// </summary>
        public void Write(string text)
        {
            written += text;
        }

        public IAttribute CreateAttribute(string name) => null;
        public IElement CreateElement(string tagName) => null;
        public IElement GetElement(int x, int y) => null;
        public IElement GetElementById(string id) => null;
        public IElementCollection GetElementsByTagName(string id) => null;
        public string InvokeScript(string script) => null;
        public INode AppendChild(INode child) => null;
        public INode InsertBefore(INode newChild, INode refChild) => null;
        public INode RemoveChild(INode child) => null;
        public INode ReplaceChild(INode newChild, INode oldChild) => null;
        public void AttachEventHandler(string eventName, Delegate handler) { }
        public void AttachEventHandler(string eventName, EventHandler handler) { }
        public void DetachEventHandler(string eventName, Delegate handler) { }
        public void DetachEventHandler(string eventName, EventHandler handler) { }
        public void FireEvent(string eventName) { }

        public IElement Active => null;
        public IElementCollection Anchors => null;
        public IElementCollection Applets => null;
        public IElement Body => null;
        public IDocumentType DocType => null;
        public IElement DocumentElement => null;
        public string Domain => null;
        public IElementCollection Forms => null;
        public IElementCollection Images => null;
        public IDOMImplementation Implementation => null;
        public IElementCollection Links => null;
        public IStylesheetList Stylesheets => null;
        public string Url => null;
        public IWindow Window => null;
        public string ActiveLinkColor { get => null; set { } }
        public string BackColor { get => null; set { } }
        public string Background { get => null; set { } }
        public string Charset { get => null; set { } }
        public string Cookie { get => null; set { } }
        public string ForeColor { get => null; set { } }
        public string LinkColor { get => null; set { } }
        public string Title { get => null; set { } }
        public string VisitedLinkColor { get => null; set { } }
        public IntPtr AccessibleObject => IntPtr.Zero;
        public IAttributeCollection Attributes => null;
        public INodeList ChildNodes => null;
        public INode FirstChild => null;
        public INode LastChild => null;
        public string LocalName => null;
        public INode Next => null;
        public IDocument Owner => null;
        public INode Parent => null;
        public INode Previous => null;
        public NodeType Type => default(NodeType);
        public string Value { get => null; set { } }

        public event EventHandler LoadStopped { add { } remove { } }
        public event NodeEventHandler Click { add { } remove { } }
        public event NodeEventHandler DoubleClick { add { } remove { } }
        public event NodeEventHandler KeyDown { add { } remove { } }
        public event NodeEventHandler KeyPress { add { } remove { } }
        public event NodeEventHandler KeyUp { add { } remove { } }
        public event NodeEventHandler MouseDown { add { } remove { } }
        public event NodeEventHandler MouseEnter { add { } remove { } }
        public event NodeEventHandler MouseLeave { add { } remove { } }
        public event NodeEventHandler MouseMove { add { } remove { } }
        public event NodeEventHandler MouseOver { add { } remove { } }
        public event NodeEventHandler MouseUp { add { } remove { } }
        public event NodeEventHandler OnBlur { add { } remove { } }
        public event NodeEventHandler OnFocus { add { } remove { } }
    }
}

// A stand-in engine for Mono's System.Windows.Forms.WebBrowser, not a renderer: Mono loads it when
// MONO_BROWSER_ENGINE=webkit (the assembly mono-webkit, the class Mono.WebKit.WebBrowser). It loads
// file: and http: addresses with WebClient and shows what each load brought as plain text.
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Reflection;
using System.Runtime.Remoting.Messaging;
using System.Runtime.Remoting.Proxies;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using Microsoft.Win32;
using Mono.WebBrowser;
using Mono.WebBrowser.DOM;

#pragma warning disable 67 // the events that this engine never raises

namespace Mono.WebKit
{
    public class WebBrowser : IWebBrowser, INavigation
    {
        Control host;
        TextBox view;
        WebClient client;
        readonly List<string> history = new List<string>();
        int current = -1;
        string url, title = "";
        IDocument document;

        public bool Load(IntPtr handle, int width, int height)
        {
            host = Control.FromHandle(handle);
            // The page is shown as its raw downloaded text in a read-only text box, with its
            // markup left as is, unlike the WebKit-based engine, which renders the page.
            view = new TextBox { Multiline = true, ReadOnly = true, ScrollBars = ScrollBars.Both, Dock = DockStyle.Fill };
            host.Controls.Add(view);
            document = (IDocument)new DocumentProxy(this).GetTransparentProxy();
            return true;
        }

        public bool Initialized { get { return host != null; } }
        public IDocument Document { get { return document; } }
        public INavigation Navigation { get { return this; } }
        public IWindow Window { get { return null; } }
        public bool Offline { get; set; }

        #region INavigation
        public bool CanGoBack { get { return current > 0; } }
        public bool CanGoForward { get { return current < history.Count - 1; } }
        public int HistoryCount { get { return history.Count; } }

        public bool Back() { return Step(-1); }
        public bool Forward() { return Step(1); }

        bool Step(int by)
        {
            if (current + by < 0 || current + by >= history.Count) return false;
            Go(current + by);
            return true;
        }

        public void Home()
        {
            RegistryKey main = Registry.CurrentUser.OpenSubKey(@"Software\Microsoft\Internet Explorer\Main");
            Go(main == null ? "" : main.GetValue("Start Page", "") as string ?? "");
        }

        public void Reload() { if (current >= 0) Open(history[current]); }
        public void Reload(ReloadOption option) { Reload(); }

        /// <summary>Cancels a load in progress; its completion then ends the load.</summary>
        public void Stop() { if (client != null) client.CancelAsync(); }

        public void Go(int index) { current = index; Open(history[index]); }
        public void Go(int index, bool relative) { Go(relative ? current + index : index); }
        public void Go(string url, LoadFlags flags) { Go(url); }

        /// <summary>Takes an absolute URI, a local path or "" (about:blank).</summary>
        public void Go(string url)
        {
            Uri uri;
            if (url == "") url = "about:blank";
            else url = (Uri.TryCreate(url, UriKind.Absolute, out uri) ? uri : new Uri(Path.GetFullPath(url))).AbsoluteUri;
            history.RemoveRange(current + 1, history.Count - current - 1);
            history.Add(url);
            Go(history.Count - 1);
        }
        #endregion

        void Open(string address)
        {
            WebClient old = client, mine = client = new WebClient();
            if (old != null) old.CancelAsync();
            url = address;
            if (LoadStarted != null) LoadStarted(this, new LoadStartedEventArgs(address, ""));
            mine.DownloadProgressChanged += (s, e) => {
                if (mine == client && ProgressChanged != null)
                    ProgressChanged(this, new ProgressChangedEventArgs((int)e.BytesReceived, (int)Math.Max(e.BytesReceived, e.TotalBytesToReceive)));
            };
            mine.DownloadStringCompleted += (s, e) => Finish(mine, e.Error != null ? e.Error.GetBaseException().Message : e.Cancelled ? "Stopped" : e.Result, e.Error == null && !e.Cancelled);
            if (address == "about:blank") host.BeginInvoke(new Action(() => Finish(mine, "", true)));
            else mine.DownloadStringAsync(new Uri(address));
        }

        /// <summary>Ends a load in Windows' order of events; a load that a newer one replaced ends silently.</summary>
        void Finish(WebClient source, string text, bool loaded)
        {
            if (source != client) return;
            client = null;
            view.Text = text;
            title = Regex.Match(text, "<title>(.*?)</title>", RegexOptions.IgnoreCase | RegexOptions.Singleline).Groups[1].Value.Trim();
            if (ProgressChanged != null) ProgressChanged(this, new ProgressChangedEventArgs(100, 100));
            if (LoadCommited != null) LoadCommited(this, new LoadCommitedEventArgs(url));
            if (LoadFinished != null) LoadFinished(this, new LoadFinishedEventArgs(url));
            if (StatusChanged != null) StatusChanged(this, new StatusChangedEventArgs(loaded ? "Done" : text, 0));
            // Mono's control never raises these; its DocumentTitle answers once its Document has been read.
            object unused = ((System.Windows.Forms.WebBrowser)host).Document;
            foreach (string raise in new[] { "OnCanGoBackChanged", "OnCanGoForwardChanged", "OnDocumentTitleChanged" })
                typeof(System.Windows.Forms.WebBrowser).GetMethod(raise, BindingFlags.Instance | BindingFlags.NonPublic).Invoke(host, new object[] { EventArgs.Empty });
        }

        /// <summary>Answers IDocument's Url and Title, and nothing else.</summary>
        class DocumentProxy : RealProxy
        {
            readonly WebBrowser owner;

            public DocumentProxy(WebBrowser owner) : base(typeof(IDocument)) { this.owner = owner; }

            public override IMessage Invoke(IMessage msg)
            {
                IMethodCallMessage call = (IMethodCallMessage)msg;
                object result = call.MethodName == "get_Url" ? owner.url : call.MethodName == "get_Title" ? owner.title : null;
                return new ReturnMessage(result, null, 0, call.LogicalCallContext, call);
            }
        }

        public void Shutdown() { Stop(); }
        public void FocusIn(FocusOption focus) { }
        public void FocusOut() { }
        public void Activate() { }
        public void Deactivate() { }
        public void Resize(int width, int height) { }
        /// <summary>
        /// The Render overloads have empty bodies here, so any HTML passed in is ignored and
        /// nothing is shown, unlike the WebKit-based engine, which displays the given markup.
        /// </summary>
        public void Render(byte[] data) { }
        public void Render(string html) { }
        public void Render(string html, string uri, string contentType) { }
        public void ExecuteScript(string script) { }

        public event NodeEventHandler KeyDown, KeyPress, KeyUp, MouseClick, MouseDoubleClick, MouseDown, MouseEnter, MouseLeave, MouseMove, MouseUp;
        public event EventHandler Focus;
        public event CreateNewWindowEventHandler CreateNewWindow;
        public event AlertEventHandler Alert;
        public event LoadStartedEventHandler LoadStarted;
        public event LoadCommitedEventHandler LoadCommited;
        public event ProgressChangedEventHandler ProgressChanged;
        public event LoadFinishedEventHandler LoadFinished;
        public event StatusChangedEventHandler StatusChanged;
        public event SecurityChangedEventHandler SecurityChanged;
        public event ContextMenuEventHandler ContextMenuShown;
        public event NavigationRequestedEventHandler NavigationRequested;
    }
}

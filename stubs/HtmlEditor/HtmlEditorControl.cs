// A small working replacement, written for this project, for the HtmlEditor control library that can't be had here.
// It keeps the HTML as text: the control shows and edits the body's HTML source in a text box.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Net;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace Microsoft.ConsultingServices.HtmlEditor
{
    public enum HtmlHeadingType { H1 = 1, H2 = 2, H3 = 3, H4 = 4, H5 = 5 }

    public enum NavigateActionOption { AllowNavigation }

    public enum DisplayScrollBarOption { Autoscroll }

    public class HtmlNavigationEventArgs : CancelEventArgs { }

    public class HtmlEditorControl : UserControl
    {
        const RegexOptions Opt = RegexOptions.IgnoreCase | RegexOptions.Singleline;

        readonly TextBox box = new TextBox();   // holds the HTML of the body
        string head = "";                       // the head's HTML: linked style sheets and scripts
        Color bodyBack = Color.Empty, bodyFore = Color.Empty;

#pragma warning disable 67
        // A text editor follows no links, so this is never raised.
        public event EventHandler<HtmlNavigationEventArgs> HtmlNavigation;
#pragma warning restore 67

        public HtmlEditorControl()
        {
            box.Multiline = true;
            box.AcceptsReturn = true;
            box.AcceptsTab = true;
            box.HideSelection = false;
            box.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            box.Dock = DockStyle.Fill;
            Controls.Add(box);
            ActiveControl = box;
        }

        protected override void OnGotFocus(EventArgs e)
        {
            base.OnGotFocus(e);
            box.Focus();
        }

        public NavigateActionOption NavigateAction { get; set; } = NavigateActionOption.AllowNavigation;
        public DockStyle ToolbarDock { get; set; } = DockStyle.Top;
        public bool ToolbarVisible { get; set; } = true;

        // Autoscroll, the one option the screens set, is the text box's vertical scroll bar.
        public DisplayScrollBarOption ScrollBars { get; set; }

        public Color BodyBackColor
        {
            get { return bodyBack; }
            set { bodyBack = value; box.BackColor = value.IsEmpty ? SystemColors.Window : value; }
        }

        public Color BodyForeColor
        {
            get { return bodyFore; }
            set { bodyFore = value; box.ForeColor = value.IsEmpty ? SystemColors.WindowText : value; }
        }

        // The body's HTML. Setting it replaces the whole document: a full document (with <body>)
        // also brings its head and body colours, a fragment starts with none.
        public string InnerHtml
        {
            get { return box.Text; }
            set
            {
                string html = value ?? "";
                string newHead = "";
                Color back = Color.Empty, fore = Color.Empty;
                Match body = Regex.Match(html, @"<body\b([^>]*)>(.*?)(</body\s*>|$)", Opt);
                if (body.Success)
                {
                    Match h = Regex.Match(html, @"<head\b[^>]*>(.*?)</head\s*>", Opt);
                    if (h.Success) newHead = h.Groups[1].Value;
                    back = StyleColor(body.Groups[1].Value, @"background-color");
                    fore = StyleColor(body.Groups[1].Value, @"(?<![\w-])color");
                    html = body.Groups[2].Value;
                }
                head = newHead;
                SetText(html);
                BodyBackColor = back;
                BodyForeColor = fore;
            }
        }

        // The whole document: head links, body colours and the body's HTML.
        public string DocumentHtml
        {
            get
            {
                string style = "";
                if (!bodyBack.IsEmpty) style += "background-color:" + Hex(bodyBack) + ";";
                if (!bodyFore.IsEmpty) style += "color:" + Hex(bodyFore) + ";";
                return "<html><head>" + head + "</head><body" + (style == "" ? "" : " style=\"" + style + "\"") + ">"
                    + box.Text + "</body></html>";
            }
            set { InnerHtml = value; }
        }

        // The text a reader sees: tags removed, entities decoded, white space collapsed as a
        // browser does (except in <pre>); <br> and the starts and ends of blocks give line breaks.
        public string InnerText
        {
            get
            {
                // \u0001 marks a block edge (a run of them is one line break), \u0002 a <br>.
                string s = Regex.Replace(box.Text, @"<!--.*?-->|<(script|style)\b.*?</\1\s*>", "", Opt);
                string[] parts = Regex.Split(s, @"(<pre\b.*?</pre\s*>)", Opt);   // odd parts are <pre> blocks
                for (int i = 0; i < parts.Length; i++)
                {
                    string p = Regex.Replace(parts[i], @"<br\b[^>]*>", "\u0002", Opt);
                    p = Regex.Replace(p, @"</?(p|div|h[1-6]|li|tr|pre|ul|ol|table)\b[^>]*>", "\u0001", Opt);
                    p = Regex.Replace(p, @"<[^>]*>", "");
                    if (i % 2 == 0) p = Regex.Replace(Regex.Replace(p, @"\s+", " "), @" ?([\u0001\u0002]) ?", "$1");
                    if (i == 0) p = p.TrimStart();
                    parts[i] = WebUtility.HtmlDecode(p).Replace('\u00A0', ' ');
                }
                s = string.Concat(parts).Replace("\r\n", "\n").Replace("\n", "\r\n");
                s = Regex.Replace(s, @"^\u0001+|\u0001+$", "");
                s = Regex.Replace(s, "\u0001+", "\r\n").Replace("\u0002", "\r\n");
                return s.TrimEnd().TrimStart('\r', '\n');
            }
            set { SetText(Encode(value)); }
        }

        public string SelectedText
        {
            get { return box.SelectedText; }
            set { box.SelectedText = value ?? ""; }
        }

        public void InsertHeading(HtmlHeadingType heading)
        {
            int n = (int)heading;
            Wrap("<h" + n + ">", "</h" + n + ">");
        }

        public void InsertFormattedBlock() { Wrap("<pre>", "</pre>"); }

        public void InsertNormalBlock() { Wrap("<p>", "</p>"); }

        public void InsertHtmlPrompt()
        {
            string html = ShowText("Insert HTML", "", false);
            if (html != null) SelectedText = html;
        }

        public void InsertTextPrompt()
        {
            string text = ShowText("Insert Text", "", false);
            if (text != null) SelectedText = Encode(text);
        }

        public void HtmlContentsEdit()
        {
            string html = ShowText("Edit HTML", DocumentHtml, false);
            if (html != null) DocumentHtml = html;
        }

        public void HtmlContentsView()
        {
            ShowText("View HTML", DocumentHtml, true);
        }

        public void LinkStyleSheet(string stylesheetPath)
        {
            AddToHead("<link rel=\"stylesheet\" type=\"text/css\" href=\"" + Url(stylesheetPath) + "\">");
        }

        public void LinkScriptSource(string scriptPath)
        {
            AddToHead("<script type=\"text/javascript\" src=\"" + Url(scriptPath) + "\"></script>");
        }

        // A caret set here keeps Mono's text box from selecting all of a new text when it gets the focus.
        void SetText(string html)
        {
            box.Text = html;
            box.Select(0, 0);
        }

        void AddToHead(string tag)
        {
            if (!head.Contains(tag)) head += tag + "\r\n";
        }

        static string Url(string path)
        {
            Uri uri;
            return WebUtility.HtmlEncode(Uri.TryCreate(path, UriKind.Absolute, out uri) ? uri.AbsoluteUri : path);
        }

        // Puts the tags around the selection and leaves the selection on what they enclose.
        void Wrap(string open, string close)
        {
            int start = box.SelectionStart;
            string selected = box.SelectedText;
            box.SelectedText = open + selected + close;
            box.Select(start + open.Length, selected.Length);
        }

        static string Encode(string text)
        {
            if (string.IsNullOrEmpty(text)) return "";
            return WebUtility.HtmlEncode(text).Replace("\r\n", "\n").Replace("\n", "<br>\r\n");
        }

        static string Hex(Color c)
        {
            return string.Format("#{0:X2}{1:X2}{2:X2}", c.R, c.G, c.B);
        }

        static Color StyleColor(string attributes, string property)
        {
            Match m = Regex.Match(attributes, property + @"\s*:\s*([^;""']+)", RegexOptions.IgnoreCase);
            if (!m.Success) return Color.Empty;
            try { return ColorTranslator.FromHtml(m.Groups[1].Value.Trim()); }
            catch (Exception) { return Color.Empty; }
        }

        // A small window with a text box: returns its text on OK, or null.
        string ShowText(string title, string text, bool readOnly)
        {
            using (Form form = new Form())
            {
                TextBox input = new TextBox();
                input.Multiline = true;
                input.AcceptsReturn = true;
                input.ScrollBars = System.Windows.Forms.ScrollBars.Both;
                input.Dock = DockStyle.Fill;
                input.ReadOnly = readOnly;
                input.Text = text;
                FlowLayoutPanel buttons = new FlowLayoutPanel();
                buttons.Dock = DockStyle.Bottom;
                buttons.FlowDirection = FlowDirection.RightToLeft;
                buttons.AutoSize = true;
                Button ok = new Button();
                ok.Text = readOnly ? "Close" : "OK";
                ok.DialogResult = DialogResult.OK;
                buttons.Controls.Add(ok);
                form.CancelButton = ok;
                if (!readOnly)
                {
                    Button cancel = new Button();
                    cancel.Text = "Cancel";
                    cancel.DialogResult = DialogResult.Cancel;
                    buttons.Controls.Add(cancel);
                    form.CancelButton = cancel;
                }
                form.Text = title;
                form.Size = new Size(520, 340);
                form.StartPosition = FormStartPosition.CenterParent;
                form.ShowInTaskbar = false;
                form.MinimizeBox = false;
                form.Controls.Add(input);
                form.Controls.Add(buttons);
                return form.ShowDialog() == DialogResult.OK && !readOnly ? input.Text : null;
            }
        }
    }
}

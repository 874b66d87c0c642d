// Replacement for the NorvoZo rich-text control (not the vendor's code): a TextControl over the
// WinForms RichTextBox that loads and saves RTF and plain text, with plain ButtonBar and RulerBar
// panels beside it. Only what the program calls is here (frmRtf, the report-footer editor that
// Preferences opens).
using System;
using System.Windows.Forms;

namespace NorvoZo
{
    /// <summary>The form of the text handed to TextControl.Load and Save.</summary>
    public enum StringStreamType
    {
        RichTextFormat,
        PlainText
    }

    /// <summary>The editing area: a RichTextBox that reads and writes its content as a string.</summary>
    public class TextControl : RichTextBox
    {
        /// <summary>Replaces the content with the text, read as RTF or as plain text.</summary>
        public void Load(string text, StringStreamType type)
        {
            DocumentServer.StringStream.Load(this, text, type);
        }

        /// <summary>Writes the content into text, as RTF or as plain text.</summary>
        public void Save(ref string text, StringStreamType type)
        {
            text = DocumentServer.StringStream.Save(this, type);
        }
    }

    /// <summary>The formatting tool bar above the editor: a plain panel here, with no buttons.</summary>
    public class ButtonBar : Control
    {
    }

    /// <summary>The ruler above the editor: a plain panel here, with no tabs or margins.</summary>
    public class RulerBar : Control
    {
    }
}

namespace NorvoZo.DocumentServer
{
    /// <summary>Moves a document between a RichTextBox and a string, as RTF or as plain text.</summary>
    public static class StringStream
    {
        public static void Load(RichTextBox box, string text, StringStreamType type)
        {
            if (type == StringStreamType.RichTextFormat)
                box.Rtf = text;
            else
                box.Text = text ?? string.Empty;
        }

        public static string Save(RichTextBox box, StringStreamType type)
        {
            return type == StringStreamType.RichTextFormat ? box.Rtf : box.Text;
        }
    }
}

/*
 * Shows the help text window; its constructor only builds the controls.
 */
using System;
using System.Windows.Forms;

namespace FolderCreationApp
{
    public partial class HelpDialog : Form
    {
        public HelpDialog()
        {
            InitializeComponent();
        }
    }
}

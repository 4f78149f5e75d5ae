/*
 * Identifies a hash by the length of the text the user types: clicking the guess button counts the
 * characters in the text box and shows a message box listing names from the fixed array for that
 * length. Only lengths 0, 4, 8, 13, 16, 32, 34, 40, 48, 64, 96 and 128 give a specific answer, and
 * any other length shows an unknown-hash message. The about button only shows a fixed notice. No
 * state changes between clicks, so the same text always gives the same message.
 */
using System;
using System.Text;
using System.Windows.Forms;

namespace HashGuesser
{
    public partial class Form1 : Form
    {

        /// <summary>
        /// Each array holds the names listed when the text has one particular length, chosen by the
        /// matching case in buttonHash_Click; adding a length means adding both an array and a
        /// case.
        /// </summary>
        string[] chars4 = { "FCS-16" };
        string[] chars8 = { "Alder32", "CRC-32", "GHash-32-3","GHash-32-5","XOR-32" };
        string[] chars13 = { "DES (Unix)" };
        string[] chars16 = { "MYSQL" };
        string[] chars32 = { "MD5","RIPEMD-128", "NTLM", "Tiger 128" };
        string[] chars34 = { "htpassword", "MD5 PHPBB", "MD5 Unix", "MD5 Wordpress", "Lineage II C4" };
        string[] chars40 = { "MYSQL 5", "Tiger 160" };
        string[] chars48 = { "Tiger 192" };
        string[] chars64 = { "SHA-256 (Most Likely)", "Gost", "Snefru" };
        string[] chars96 = { "SHA-384" };
        string[] chars128 = { "SHA-512", "Whirlpool" };

        public Form1()
        {
            // Creates textBoxHash and the buttons and wires their Click handlers, so it must run
            // before any handler reads textBoxHash.
            InitializeComponent();
        }
        private void buttonHash_Click(object sender, EventArgs e)
        {
            // Only the character count decides the result, since the text is neither trimmed nor
            // checked: any 32 characters, spaces included, give the same list as a 32-character
            // hex string.
            int length = textBoxHash.Text.Length;

            switch (length)
            {
                // Zero is reached only when the user has cleared the box, because it starts with
                // placeholder text.
                case 0:
                    MessageBox.Show("Please enter a hash!");
                    break;
                // Every case below follows the same pattern: each name is appended followed by ",
                // ", the last one included, and the builder is turned into text by the +
                // concatenation. For length 40 the message reads "Possible hash matches: MYSQL 5,
                // Tiger 160, ".
                case 4:
                    StringBuilder builder4 = new StringBuilder();
                    foreach (string one4 in chars4)
                    {
                        builder4.Append(one4);
                        builder4.Append(", ");
                    }
                    MessageBox.Show("Possible hash matches: " + builder4);
                    break;
               case 8:
                    StringBuilder builder8 = new StringBuilder();
                    foreach (string one8 in chars8)
                    {
                        builder8.Append(one8);
                        builder8.Append(", ");
                    }
                    MessageBox.Show("Possible hash matches: " + builder8);
                    break;
               case 13:
                    StringBuilder builder13 = new StringBuilder();
                    foreach (string one13 in chars13)
                    {
                        builder13.Append(one13);
                        builder13.Append(", ");
                    }
                    MessageBox.Show("Possible hash matches: " + builder13);
                    break;
                // The starting text "Insert Hash Here" is 16 characters long, so clicking without
                // editing the box lands in this case and lists MYSQL.
                case 16:
                    StringBuilder builder16 = new StringBuilder();
                    foreach (string one16 in chars16)
                    {
                        builder16.Append(one16);
                        builder16.Append(", ");
                    }
                    MessageBox.Show("Possible hash matches: " + builder16);
                    break;
                case 32:
                    StringBuilder builder32 = new StringBuilder();
                    foreach (string one32 in chars32)
                    {
                        builder32.Append(one32);
                        builder32.Append(", ");
                    }
                    MessageBox.Show("Possible hash matches: " + builder32);
                    break;
                case 34:
                    StringBuilder builder34 = new StringBuilder();
                    foreach (string one34 in chars34)
                    {
                        builder34.Append(one34);
                        builder34.Append(", ");
                    }
                    MessageBox.Show("Possible hash matches: " + builder34);
                    break;
                case 40:
                    StringBuilder builder40 = new StringBuilder();
                    foreach (string one40 in chars40)
                    {
                        builder40.Append(one40);
                        builder40.Append(", ");
                    }
                    MessageBox.Show("Possible hash matches: " + builder40);
                    break;
                case 48:
                    StringBuilder builder48 = new StringBuilder();
                    foreach (string one48 in chars48)
                    {
                        builder48.Append(one48);
                        builder48.Append(", ");
                    }
                    MessageBox.Show("Possible hash matches: " + builder48);
                    break;
                case 64:
                    StringBuilder builder64 = new StringBuilder();
                    foreach (string one64 in chars64)
                    {
                        builder64.Append(one64);
                        builder64.Append(", ");
                    }
                    MessageBox.Show("Possible hash matches: " + builder64);
                    break;
                case 96:
                    StringBuilder builder96 = new StringBuilder();
                    foreach (string one96 in chars96)
                    {
                        builder96.Append(one96);
                        builder96.Append(", ");
                    }
                    MessageBox.Show("Possible hash matches: " + builder96);
                    break;
                    case 128:
                    StringBuilder builder128 = new StringBuilder();
                    foreach (string one128 in chars128)
                    {
                        builder128.Append(one128);
                        builder128.Append(", ");
                    }
                    MessageBox.Show("Possible hash matches: " + builder128);
                    break;

                // Covers every length without its own case, such as 1, 20 or 129.
                default:
                    MessageBox.Show("Unknown Hash! Sorry!");
                    break;
   
            }
        }

        /// <summary>
        /// Shows a fixed notice and reads no state.
        /// </summary>
        private void aboutButton_Click(object sender, EventArgs e)
        {
            MessageBox.Show("Guess my Hash - Hash Identifer (C) ObdeVex.example 2012");
        }
    }
}

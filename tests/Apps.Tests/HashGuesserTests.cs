/*
 * Checks the hash guesser's reply for strings of chosen lengths. Guess builds and shows a fresh
 * form, enters the text, clicks the button and returns the text of the single message box.
 */
using System.Windows.Forms;
using HashGuesser;
using Xunit;

namespace Apps.Tests
{
    public class HashGuesserTests
    {
        static string Guess(string hash)
        {
            using (var form = new Form1())
            {
                form.Show();
                Ui.Find<TextBox>(form, "textBoxHash").Text = hash;
                return Assert.Single(Ui.Run(() => Ui.Click(form, "buttonHash")));
            }
        }

        [Fact]
        public void LengthPicksTheHashNames()
        {
            // The strings are all 'a', so only their length decides the answer. Every name is
            // followed by a comma and a space, the last one included.
            Assert.Equal("Possible hash matches: MD5, RIPEMD-128, NTLM, Tiger 128, ", Guess(new string('a', 32)));
            Assert.Equal("Possible hash matches: SHA-384, ", Guess(new string('a', 96)));
            Assert.Equal("Possible hash matches: SHA-512, Whirlpool, ", Guess(new string('a', 128)));
        }

        [Fact]
        public void EmptyTextAsksForAHash()
        {
            Assert.Equal("Please enter a hash!", Guess(""));
        }

        [Fact]
        public void LengthWithoutACaseIsUnknown()
        {
            // 33 characters matches no known length and falls through to the unknown reply.
            Assert.Equal("Unknown Hash! Sorry!", Guess(new string('a', 33)));
        }

        [Fact]
        public void AboutShowsItsMessage()
        {
            using (var form = new Form1())
            {
                form.Show();
                Assert.Equal(new[] { "Guess my Hash - Hash Identifer (C) ObdeVex.example 2012" }, Ui.Run(() => Ui.Click(form, "aboutButton")));
            }
        }
    }
}

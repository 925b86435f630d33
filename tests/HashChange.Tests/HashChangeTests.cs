namespace Encryptor.Tests
{
    using System;
    using System.ComponentModel;
    using System.Reflection;
    using System.Windows.Forms;
    using Xunit;

    public sealed class HashChangeTests : IDisposable
    {
        private readonly Form1 form = new Form1();

        public HashChangeTests()
        {
            this.form.Show();
        }

        public void Dispose()
        {
            this.form.Close();
        }

        private Control Find(string name)
        {
            return this.form.Controls.Find(name, true)[0];
        }

        private void Click(string name)
        {
            ((Button)this.Find(name)).PerformClick();
        }

        [Fact]
        public void ChangeSavesTheHashAndTheRunningCopy()
        {
            this.Find("txt_hash").Text = "s3cr3t";
            this.Click("btn_change");

            Assert.Equal("s3cr3t", new Properties.Settings().hash);
            Assert.Equal("s3cr3t", Form1.hash);
            Assert.Equal("Changed", this.Find("btn_change").Text);
        }

        [Fact]
        public void AnEmptyHashIsRefusedAndNothingSaved()
        {
            string before = new Properties.Settings().hash;
            string shown = null;
            var timer = new System.Windows.Forms.Timer { Interval = 200 };
            timer.Tick += (sender, e) =>
            {
                foreach (Form open in Application.OpenForms)
                {
                    if (open.Modal)
                    {
                        timer.Stop();
                        shown = open.Text + ": " + open.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(open);
                        open.Close();
                        break;
                    }
                }
            };
            timer.Start();

            this.Click("btn_change");

            timer.Dispose();
            Assert.Equal("Feild(s) Empty: Please fill all the feilds.", shown);
            Assert.Equal(before, new Properties.Settings().hash);
            Assert.Equal("Change", this.Find("btn_change").Text);
        }

        [Fact]
        public void ResetWritesTheDefaultHash()
        {
            Form1.hash = "other";
            this.Click("reset_hash");

            Assert.Equal("m0n##b", new Properties.Settings().hash);
            Assert.Equal("m0n##b", Form1.hash);
            Assert.Equal("Done!!", this.Find("reset_hash").Text);
        }

        [Fact]
        public void WhatIsEncryptionHashRunsUpToOpeningThePage()
        {
            // No browser here: Mono's Process.Start finds nothing to open the page with.
            Win32Exception error = Assert.Throws<Win32Exception>(() => this.Click("btn_ques"));

            Assert.Contains("System.Diagnostics.Process.Start", error.StackTrace);
            Assert.Contains("Encryptor.hash_change.btn_ques_Click", error.StackTrace);
        }
    }
}

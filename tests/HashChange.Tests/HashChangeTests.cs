/*
 * Drives the hash_change panel through a shown Form1, finding controls by name anywhere in the
 * form and clicking buttons with PerformClick, then checks the saved setting, the static
 * Form1.hash and the button caption. xUnit builds the class anew for each test, so each test gets
 * its own form, shown in the constructor and closed by Dispose, while the saved setting carries
 * over from test to test.
 */
namespace Encryptor.Tests
{
    using System;
    using System.Diagnostics;
    using System.IO;
    using System.Reflection;
    using System.Threading;
    using System.Windows.Forms;
    using Xunit;

    public sealed class HashChangeTests : IDisposable
    {
        private readonly Form1 form = new Form1();

        public HashChangeTests()
        {
            // Shown so the buttons are visible, since PerformClick raises Click only on a control
            // that can be selected.
            this.form.Show();
        }

        public void Dispose()
        {
            this.form.Close();
        }

        private Control Find(string name)
        {
            // A name that matches nothing throws IndexOutOfRangeException here.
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

            // A new Settings instance loads from the saved store, not from Default's memory, so
            // this passes only if the click saved the value.
            Assert.Equal("s3cr3t", new Properties.Settings().hash);
            Assert.Equal("s3cr3t", Form1.hash);
            Assert.Equal("Changed", this.Find("btn_change").Text);
        }

        [Fact]
        public void AnEmptyHashIsRefusedAndNothingSaved()
        {
            string before = new Properties.Settings().hash;
            string shown = null;
            // The click blocks while the dialog's modal loop runs; a Windows Forms timer still
            // ticks inside that loop on the UI thread, so it can read and close the dialog, which
            // lets the click return.
            var timer = new System.Windows.Forms.Timer { Interval = 200 };
            timer.Tick += (sender, e) =>
            {
                foreach (Form open in Application.OpenForms)
                {
                    if (open.Modal)
                    {
                        // Stopped first so later ticks look no more; shown stays null if no modal
                        // form ever appears, and the assert below then fails.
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
            // Both copies get another value first, so the asserts pass only if the reset writes
            // both.
            Form1.hash = "other";
            Properties.Settings.Default.hash = "other";
            Properties.Settings.Default.Save();
            this.Click("reset_hash");

            Assert.Equal("m0n##b", new Properties.Settings().hash);
            Assert.Equal("m0n##b", Form1.hash);
            Assert.Equal("Done!!", this.Find("reset_hash").Text);
        }

        [Fact]
        public void WhatIsEncryptionHashOpensThePage()
        {
            // Mono runs the program found on PATH under the URL's own path: a stand-in browser made here.
            string folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString());
            // POSIX paths read repeated slashes as one, so this file sits at the URL's own path
            // under folder; the script records its $0 in opened.
            string opener = Path.Combine(folder, "https:/en.wikipedia.org/wiki/Cryptographic_hash_function");
            string opened = Path.Combine(folder, "opened");
            Directory.CreateDirectory(Path.GetDirectoryName(opener));
            File.WriteAllText(opener, "#!/bin/sh\necho \"$0\" > " + opened + "\n");
            Process.Start("chmod", "+x " + opener).WaitForExit();
            string path = Environment.GetEnvironmentVariable("PATH");
            Environment.SetEnvironmentVariable("PATH", folder + ":" + path);
            try
            {
                this.Click("btn_ques");
                // The page is opened by another process, so this polls up to 100 times at 100 ms,
                // about 10 seconds.
                for (int wait = 0; wait < 100 && !File.Exists(opened); wait++)
                {
                    Thread.Sleep(100);
                }

                Assert.EndsWith("/https://en.wikipedia.org/wiki/Cryptographic_hash_function", File.ReadAllText(opened).Trim());
            }
            finally
            {
                Environment.SetEnvironmentVariable("PATH", path);
                Directory.Delete(folder, true);
            }
        }
    }
}

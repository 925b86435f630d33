/*
 * Lets the user pick a .config file, then encrypts or decrypts its connectionStrings section with
 * ConfigurationManager and saves it in place. OpenExeConfiguration needs an executable path, so a
 * web.config is first copied to Web.exe and Web.exe.config, and the Web.exe.config copy is the one
 * edited. CleanUpWebConfigFiles later copies that copy back over Web.config and deletes both
 * copies. The static config, section and isWebConfig fields carry state from a file selection to
 * the encrypt button, so a file must be selected before the button is used.
 */
using System;
using System.Configuration;
using System.IO;
using System.Windows;
using Microsoft.Win32;

namespace Encryptor
{
    public partial class MainWindow : Window
    {
        /// <summary>
        /// Opened by SetButtonState(string) and saved by ToggleConfigEncryption; for a web.config
        /// it points at the Web.exe.config copy.
        /// </summary>
        private static Configuration config;
        private static ConnectionStringsSection section;
        /// <summary>
        /// CleanUpWebConfigFiles acts only when this is true; the value from the previous selection
        /// is still set when the next browse starts.
        /// </summary>
        private static bool isWebConfig;

        public MainWindow()
        {
            InitializeComponent();
            WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }

        private void btnBrowse_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                // Cleanup must run before the path box is cleared, because it reads the previously
                // chosen path from tbConfigFilePath.Text.
                CleanUpWebConfigFiles();
                tbConfigFilePath.Text = string.Empty;
                btnEncrypt.IsEnabled = false;

                var fileDialog = new OpenFileDialog
                {
                    DefaultExt = ".config",
                    Filter = "Config Files (*.config)|*.config"
                };

                var result = fileDialog.ShowDialog();

                if (result == true)
                {
                    var configFileName = fileDialog.FileName;
                    tbConfigFilePath.Text = configFileName;

                    if (!string.IsNullOrWhiteSpace(tbConfigFilePath.Text))
                    {
                        SetButtonState(configFileName);
                    }
                }
            }
            catch (Exception ex)
            {
                ShowError(ex.Message);
            }
        }

        private void SetButtonState(string configFileName)
        {
            try
            {
                var path = Path.GetDirectoryName(configFileName);
                var fileName = Path.GetFileName(configFileName);
                var name = Path.GetFileNameWithoutExtension(configFileName);

                // The comparison is lower-cased, so "Web.Config" also matches. For example,
                // C:\site\Web.config gives name "Web.exe", and the configuration is opened from
                // C:\site\Web.exe.config.
                if (fileName.ToLower() == "web.config")
                {
                    name = $"{name}.exe";
                    File.Copy(configFileName, Path.Combine(path, name), true);
                    File.Copy(configFileName, Path.Combine(path, name + ".config"), true);
                    isWebConfig = true;
                }
                else
                {
                    isWebConfig = false;
                }

                config = ConfigurationManager.OpenExeConfiguration(Path.Combine(path, name));
                section = config.GetSection("connectionStrings") as ConnectionStringsSection;

                // The button label names the action that the next click will perform.
                if (section.SectionInformation.IsProtected)
                {
                    SetButtonState(ButtonState.Decrypt);
                }
                else
                {
                    // Each time an unprotected file is selected, a plaintext backup is written
                    // next to the chosen file with a ".Unencrypted" suffix, overwriting any
                    // earlier backup.
                    File.Copy(
                        configFileName, 
                        configFileName + ".Unencrypted", 
                        true);

                    SetButtonState(ButtonState.Encrypt);
                }
            }
            catch (Exception ex)
            {
                ShowError(ex.Message);
            }
        }

        private void SetButtonState(ButtonState state)
        {
            btnEncrypt.Content = state.ToString();
            btnEncrypt.IsEnabled = true;
        }

        private void ToggleConfigEncryption(string configFileName)
        {
            try
            {
                var result = string.Empty;

                // The button is relabelled to the opposite action before the change is saved.
                if (section.SectionInformation.IsProtected)
                {
                    section.SectionInformation.UnprotectSection();
                    SetButtonState(ButtonState.Encrypt);
                }
                else
                {
                    // This built-in provider encrypts the section with Windows DPAPI.
                    section.SectionInformation.ProtectSection("DataProtectionConfigurationProvider");
                    SetButtonState(ButtonState.Decrypt);
                }

                // For a web.config, this writes to Web.exe.config; Web.config changes only when
                // CleanUpWebConfigFiles copies the file back.
                config.Save();

                // The status message is taken from the section's state after saving, not from the
                // branch taken above.
                if (section.SectionInformation.IsProtected)
                {
                    result = "Encrypted";
                }
                else
                {
                    result = "Decrypted";
                }

                MessageBox.Show(result, "Status", MessageBoxButton.OK, MessageBoxImage.Information);
            }
            catch (Exception ex)
            {
                ShowError(ex.Message);
            }
        }

        /// <summary>
        /// Restores Web.config from the edited Web.exe.config and then deletes Web.exe.config and
        /// Web.exe. It is called on the next browse and on window close.
        /// </summary>
        private void CleanUpWebConfigFiles()
        {
            try
            {
                if (!string.IsNullOrWhiteSpace(tbConfigFilePath.Text) &&
                    File.Exists(tbConfigFilePath.Text) &&
                    isWebConfig)
                {
                    var path = Path.GetDirectoryName(tbConfigFilePath.Text);
                    var actualConfig = Path.Combine(path, "Web.exe.config");
                    var webExe = Path.Combine(path, "Web.exe");
                    var webConfig = Path.Combine(path, "Web.config");
                    
                    if (File.Exists(actualConfig))
                    {
                        File.Copy(actualConfig, webConfig, true);
                        File.Delete(actualConfig);
                    }

                    if (File.Exists(webExe))
                    {
                        File.Delete(webExe);
                    }
                }
            }
            catch (Exception ex)
            {
                ShowError(ex.Message);
            }
        }

        private void btnEncrypt_Click(object sender, RoutedEventArgs e)
        {
            ToggleConfigEncryption(tbConfigFilePath.Text);
        }

        /// <summary>
        /// Makes sure an encrypted or decrypted web.config copy is written back before the
        /// application exits.
        /// </summary>
        private void Window_Closing(object sender, System.ComponentModel.CancelEventArgs e)
        {
            CleanUpWebConfigFiles();
        }

        private void ShowError(string error)
        {
            MessageBox.Show(error, "Error", MessageBoxButton.OK, MessageBoxImage.Error);
        }

        private enum ButtonState
        {
            Encrypt,
            Decrypt
        }
    }
}

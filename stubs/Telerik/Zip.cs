// Stand-in for Telerik's zip library (Telerik.Windows.Zip, not served): reads a zip archive, also a
// password-protected one, by handing on to SharpZipLib. Only reading is supported, as only reading
// is used.
using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Text;
using ICSharpCode.SharpZipLib.Zip;
using SharpZipFile = ICSharpCode.SharpZipLib.Zip.ZipFile;

namespace Telerik.Windows.Zip
{
    public enum ZipArchiveMode
    {
        Create,
        Read,
        Update
    }

    public class DefaultEncryptionSettings
    {
        public string Password { get; set; }
    }

    public class ZipArchive : IDisposable
    {
        private readonly SharpZipFile zipFile;

        /// <param name="compressionSettings">Used only when writing: not supported here.</param>
        public ZipArchive(Stream stream, ZipArchiveMode mode, bool leaveOpen, Encoding entryNameEncoding, object compressionSettings, DefaultEncryptionSettings encryptionSettings)
        {
            if (mode != ZipArchiveMode.Read) throw new NotSupportedException("This zip stand-in reads archives only.");
            zipFile = entryNameEncoding == null
                ? new SharpZipFile(stream, leaveOpen)
                : new SharpZipFile(stream, leaveOpen, StringCodec.FromEncoding(entryNameEncoding));
            if (encryptionSettings != null) zipFile.Password = encryptionSettings.Password;
            // Directory entries are left out of Entries here; Telerik's archive, like
            // System.IO.Compression's, lists them too, with a FullName ending in a slash.
            Entries = new ReadOnlyCollection<ZipArchiveEntry>(zipFile.Cast<ZipEntry>().Where(e => e.IsFile).Select(e => new ZipArchiveEntry(zipFile, e)).ToList());
        }

        public ReadOnlyCollection<ZipArchiveEntry> Entries { get; }

        public void Dispose()
        {
            zipFile.Close();
        }
    }

    public class ZipArchiveEntry : IDisposable
    {
        private readonly SharpZipFile zipFile;
        private readonly ZipEntry entry;

        internal ZipArchiveEntry(SharpZipFile zipFile, ZipEntry entry)
        {
            this.zipFile = zipFile;
            this.entry = entry;
        }

        public string FullName => entry.Name;

        /// <summary>The entry's content, decrypted with the archive's password.</summary>
        public Stream Open()
        {
            return zipFile.GetInputStream(entry);
        }

        public void Dispose()
        {
        }
    }
}

namespace Telerik.Windows.Zip.Extensions
{
    public static class ZipFile
    {
        public static void ExtractToFile(ZipArchiveEntry source, string destinationFileName, bool overwrite)
        {
            using (var input = source.Open())
            using (var output = new FileStream(destinationFileName, overwrite ? FileMode.Create : FileMode.CreateNew, FileAccess.Write))
            {
                input.CopyTo(output);
            }
        }
    }
}

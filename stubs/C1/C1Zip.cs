// Replacement of ComponentOne's C1Zip (C1.C1Zip.C1ZipFile) over SharpZipLib (not the vendor's code).
// Only what the program calls: create or open a zip file, add files or streams as entries, list the
// entries and extract one to a path (backups, restores, accountant transfer files, support packages).
// Each Add writes to the file at once, so a caller may close its stream right after the Add.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using ICSharpCode.SharpZipLib.Zip;

namespace C1.C1Zip
{
    public class C1ZipFile
    {
        private string mstrFileName;

        public C1ZipFile()
        {
            Entries = new C1ZipEntryCollection(this);
        }

        public C1ZipEntryCollection Entries { get; }

        internal string FileName
        {
            get
            {
                if (mstrFileName == null) throw new InvalidOperationException("No zip file is open.");
                return mstrFileName;
            }
        }

        /// <summary>Creates an empty zip file at strFileName, replacing any file there.</summary>
        public void Create(string strFileName)
        {
            using (var objStream = File.Create(strFileName))
            using (var objZip = new ZipOutputStream(objStream))
            {
                objZip.Finish();
            }
            mstrFileName = strFileName;
        }

        /// <summary>Opens an existing zip file; throws when it is missing or not a zip file.</summary>
        public void Open(string strFileName)
        {
            if (!File.Exists(strFileName)) throw new FileNotFoundException("File not found.", strFileName);
            if (!IsZipFile(strFileName)) throw new InvalidDataException("Not a zip file: " + strFileName);
            mstrFileName = strFileName;
        }

        public void Close()
        {
            mstrFileName = null;
        }

        public static bool IsZipFile(string strFileName)
        {
            try
            {
                using (var objZip = new ZipFile(strFileName))
                {
                    return objZip.TestArchive(false);
                }
            }
            catch (Exception)
            {
                return false;
            }
        }
    }

    public class C1ZipEntry
    {
        internal C1ZipEntry(string strFileName)
        {
            FileName = strFileName;
        }

        public string FileName { get; }
    }

    public class C1ZipEntryCollection
    {
        private readonly C1ZipFile mobjOwner;

        internal C1ZipEntryCollection(C1ZipFile objOwner)
        {
            mobjOwner = objOwner;
        }

        private List<C1ZipEntry> Read()
        {
            var lst = new List<C1ZipEntry>();
            using (var objZip = new ZipFile(mobjOwner.FileName))
            {
                foreach (ZipEntry objEntry in objZip)
                {
                    if (objEntry.IsFile) lst.Add(new C1ZipEntry(objEntry.Name));
                }
            }
            return lst;
        }

        public int Count => Read().Count;

        public C1ZipEntry this[int intIndex] => Read()[intIndex];

        /// <summary>Adds a file under its name without folders.</summary>
        public void Add(string strFileName)
        {
            using (var objStream = new FileStream(strFileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            {
                Add(objStream, Path.GetFileName(strFileName));
            }
        }

        /// <summary>Adds the stream's contents, from its current position, as an entry.</summary>
        public void Add(Stream objStream, string strEntryName)
        {
            var objBuffer = new MemoryStream();
            objStream.CopyTo(objBuffer);
            objBuffer.Position = 0;

            using (var objZip = new ZipFile(mobjOwner.FileName))
            {
                objZip.BeginUpdate();
                objZip.Add(new BufferSource(objBuffer), strEntryName, CompressionMethod.Deflated);
                objZip.CommitUpdate();
            }
        }

        /// <summary>Writes entry intIndex to the file strDestination, replacing any file there.</summary>
        public void Extract(int intIndex, string strDestination)
        {
            string strName = this[intIndex].FileName;
            using (var objZip = new ZipFile(mobjOwner.FileName))
            {
                ZipEntry objEntry = objZip.GetEntry(strName);
                string strFolder = Path.GetDirectoryName(Path.GetFullPath(strDestination));
                if (!string.IsNullOrEmpty(strFolder)) Directory.CreateDirectory(strFolder);
                using (Stream objInput = objZip.GetInputStream(objEntry))
                using (Stream objOutput = File.Create(strDestination))
                {
                    objInput.CopyTo(objOutput);
                }
                File.SetLastWriteTime(strDestination, objEntry.DateTime);
            }
        }


        private sealed class BufferSource : IStaticDataSource
        {
            private readonly MemoryStream mobjBuffer;

            public BufferSource(MemoryStream objBuffer)
            {
                mobjBuffer = objBuffer;
            }

            public Stream GetSource()
            {
                mobjBuffer.Position = 0;
                return mobjBuffer;
            }
        }
    }
}

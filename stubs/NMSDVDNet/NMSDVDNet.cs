// Stand-in for the NuMediaSoft.NMSDVDNet CD/DVD burning engine (not the vendor's code). A disc
// burner is a device, so this is not rebuilt: the engine starts, finds no drive, and the backup
// forms (frmCDMain, frmCDErase) report that no writer is there. The data image keeps its settings
// and the files added to it, but writes nothing. Initialize always refuses: the engine's licence
// check stays in force and no valid code is held. Only what those forms call is here. The I-names
// are abstract classes because frmCDMain imports some of them (VB imports no interface).
using System;
using System.Collections.Generic;
using System.IO;

namespace NuMediaSoft.NMSDVDNet
{
    /// <summary>The engine: lists the drives and makes data images.</summary>
    public class DVDEngine
    {
        private readonly List<IDevice> mDevices = new List<IDevice>();

        /// <summary>The engine's licence code. The stand-in holds no valid code, so none is accepted.</summary>
        public string LicenseCode { get; set; }

        /// <summary>Starts the engine. The licence check stays in force and the stand-in knows no
        /// valid code, so it always refuses; there is no drive on this machine either.</summary>
        public bool Initialize(bool reserved)
        {
            mDevices.Clear();
            return false;
        }

        public short GetDeviceCount()
        {
            return (short)mDevices.Count;
        }

        public IDevice GetDevice(short index)
        {
            if (index < 0 || index >= mDevices.Count)
                throw new ArgumentOutOfRangeException(nameof(index), "No such CD/DVD drive.");
            return mDevices[index];
        }

        public IDataImage CreateDataImage()
        {
            return new DataImage();
        }
    }

    /// <summary>A CD/DVD drive.</summary>
    public abstract class IDevice
    {
        public abstract bool IsWriter();
        public abstract string GetDeviceString();
        public abstract string GetDriveLetter();
        public abstract bool IsFeatureSupported(IDevice.eFeatures feature);
        public abstract void Refresh(bool full);
        public abstract IDiscInfo GetDiscInfo();
        public abstract void Eject(bool open);
        public abstract bool EraseDisc(bool quick, int speed);
        public abstract int GetMaxWriteSpeed();
        public abstract short GetWriteSpeedCount();
        public abstract int GetWriteSpeedValue(short index);
        public abstract double CalculateDisplaySpeed(uint speed);
        public abstract long GetFreeSpaceBlocks(bool refresh);
        public abstract OnEraseStatusEventHandler OnEraseStatusEvent { get; set; }
        public abstract OnEraseErrorEventHandler OnEraseErrorEvent { get; set; }

        public enum eFeatures
        {
            eFeatures_BufferUnderrunProtection,
            eDveCDRWWrite,
            eDveCDPlusRWWrite,
            eDveDVDPlusRWWrite2_4_7_y,
            eDveDVDRAMWrite,
            eDveBDERWriteSequential
        }
    }

    /// <summary>The disc in a drive.</summary>
    public abstract class IDiscInfo
    {
        public abstract IDiscInfo.eMediaType GetMediaType();
        public abstract bool IsOpen();
        public abstract bool IsErasable();

        public enum eMediaType
        {
            eMediaType_Null = 0,
            eDveCDRW,
            eDveCDPlusRW,
            eDvdPlusRW,
            eDvdRam,
            eBDERasable
        }
    }

    /// <summary>The volume label of a data image.</summary>
    public abstract class IVolumeInfo
    {
        public abstract string VolumeID { get; set; }
    }

    /// <summary>The files of a data image: source file and path on the disc.</summary>
    public abstract class IFileLayout
    {
        public abstract void AddItem(string sourceFilePath, string imagePath);
    }

    /// <summary>One file of a data image.</summary>
    public abstract class IDataItem
    {
        public abstract string GetImagePath();
        public abstract string GetSourceFilePath();
    }

    /// <summary>What is to be written to a disc, and how.</summary>
    public abstract class IDataImage
    {
        public abstract IFileLayout GetFileLayout();
        public abstract IVolumeInfo GetVolumeInfo();
        public abstract bool ImportDiscSession(IDevice device);
        public abstract bool WriteDisc(IDevice device);
        public abstract long GetImageSizeBytes();
        public abstract int GetBlockSize();

        public abstract int ImageID { get; set; }
        public abstract int WriteSpeed { get; set; }
        public abstract IDataImage.eVolumeType VolumeType { get; set; }
        public abstract IDataImage.eISOLevel ISOLevel { get; set; }
        public abstract IDataImage.eDataWriteMode DataWriteMode { get; set; }
        public abstract bool UseFileDates { get; set; }
        public abstract bool VerifyData { get; set; }
        public abstract bool Mode2XA { get; set; }
        public abstract bool CacheMode { get; set; }
        public abstract bool TestMode { get; set; }
        public abstract bool CloseDisc { get; set; }
        public abstract bool BufferProtect { get; set; }

        public abstract OnWriteStatusEventHandler OnWriteStatusEvent { get; set; }
        public abstract OnWriteErrorEventHandler OnWriteErrorEvent { get; set; }
        public abstract OnTrackFileWarningEventHandler OnTrackFileWarningEvent { get; set; }
        public abstract OnFileVerifyEventHandler OnFileVerifyEvent { get; set; }
        public abstract FileLayout_ItemReplaceFileEventHandler FileLayout_OnItemReplaceFileEnumEvent { get; set; }

        public enum eVolumeType
        {
            eVolumeType_ISO9660,
            eVolumeType_UDF,
            eVolumeType_ISO9660_Joliet,
            eVolumeType_ISO9660_UDF_Video,
            eVolumeType_ISO9660_Joliet_UDF
        }

        public enum eISOLevel
        {
            eISOLevel_Level2 = 2
        }

        public enum eDataWriteMode
        {
            eDataWriteMode_SessionAtOnce,
            eDataWriteMode_DiscAtOnce
        }
    }

    /// <summary>The state of a disc write.</summary>
    public abstract class IWriteStatus
    {
        public abstract IWriteStatus.eWriteStatusCode GetWriteStatusCode();
        public abstract int GetImageProgress();

        public enum eWriteStatusCode
        {
            eWriteStatusCode_DataProgress,
            eWriteStatusCode_AudioProgress,
            eWriteStatusCode_MergeProgress,
            eWriteStatusCode_Completed,
            eWriteStatusCode_Cancelled,
            eWriteStatusCode_Error
        }
    }

    /// <summary>An error during a disc write.</summary>
    public abstract class IWriteError
    {
        public abstract IWriteError.eWriteErrorCode GetWriteErrorCode();
        public abstract IDeviceError GetDeviceError();
        public abstract IFileError GetFileError();
        public abstract int GetSystemErrorCode();
        public abstract string GetErrorMsg();

        public enum eWriteErrorCode
        {
            eWriteErrorCode_DeviceError,
            eWriteErrorCode_FileError,
            eWriteErrorCode_MergeFileError,
            eWriteErrorCode_SystemError
        }
    }

    /// <summary>An error reported by a drive.</summary>
    public abstract class IDeviceError
    {
        public abstract int GetDeviceErrorCode();
        public abstract string GetErrorContextMsg();
        public abstract string GetSenseErrorMsg();
        public abstract string GetSenseString();
    }

    /// <summary>An error reading a file of the image.</summary>
    public abstract class IFileError
    {
        public abstract int GetFileErrorCode();
        public abstract string GetErrorMsg();
        public abstract string GetFileName();
    }

    public delegate void OnWriteStatusEventHandler(object sender, OnWriteStatusEventArgs e);
    public delegate void OnWriteErrorEventHandler(object sender, OnWriteErrorEventArgs e);
    public delegate void OnTrackFileWarningEventHandler(object sender, OnTrackFileWarningEventArgs e);
    public delegate void OnFileVerifyEventHandler(object sender, DataImage_OnFileVerifyEventArgs e);
    public delegate void FileLayout_ItemReplaceFileEventHandler(object sender, FileLayout_ItemReplaceFileEventArgs e);
    public delegate void OnEraseStatusEventHandler(object sender, OnEraseStatusEventArgs e);
    public delegate void OnEraseErrorEventHandler(object sender, OnEraseErrorEventArgs e);

    public class OnWriteStatusEventArgs : EventArgs
    {
        public IWriteStatus status;
    }

    public class OnWriteErrorEventArgs : EventArgs
    {
        public IWriteError error;
        public int imageID;
    }

    public class OnTrackFileWarningEventArgs : EventArgs
    {
        public IFileError error;
        public bool ignoreWarning;
    }

    public class DataImage_OnFileVerifyEventArgs : EventArgs
    {
        public IDataItem dataItem;
        public eFileVerifyStatusCode fvStatus;
        public int fileIndex;
        public int fileCount;

        public enum eFileVerifyStatusCode
        {
            eFileVerifyStatusCode_CheckSumInvalid,
            eFileVerifyStatusCode_Corrupted,
            eFileVerifyStatusCode_FileSizeInvalid,
            eFileVerifyStatusCode_SectorCorrupted
        }
    }

    public class FileLayout_ItemReplaceFileEventArgs : EventArgs
    {
        public bool replace;
    }

    public class OnEraseStatusEventArgs : EventArgs
    {
        public eEraseStatusCode status;

        public enum eEraseStatusCode
        {
            Erasing,
            Success,
            Error
        }
    }

    public class OnEraseErrorEventArgs : EventArgs
    {
        public IDeviceError error;
    }

    /// <summary>A data image: holds its settings and files; with no drive it writes nothing.</summary>
    internal class DataImage : IDataImage
    {
        private const int BlockSize = 2048; // bytes in a CD/DVD data sector
        private readonly FileLayout mLayout = new FileLayout();
        private readonly VolumeInfo mVolume = new VolumeInfo();

        public override IFileLayout GetFileLayout() { return mLayout; }
        public override IVolumeInfo GetVolumeInfo() { return mVolume; }

        /// <summary>A session can only be read from a drive, and there is none.</summary>
        public override bool ImportDiscSession(IDevice device) { return false; }

        /// <summary>Writing needs a drive, and there is none.</summary>
        public override bool WriteDisc(IDevice device) { return false; }

        /// <summary>The files' sizes, each rounded up to whole blocks.</summary>
        public override long GetImageSizeBytes()
        {
            long total = 0;
            foreach (var item in mLayout.Items)
            {
                long length = new FileInfo(item.GetSourceFilePath()).Length;
                total += (length + BlockSize - 1) / BlockSize * BlockSize;
            }
            return total;
        }

        public override int GetBlockSize() { return BlockSize; }

        public override int ImageID { get; set; }
        public override int WriteSpeed { get; set; }
        public override IDataImage.eVolumeType VolumeType { get; set; }
        public override IDataImage.eISOLevel ISOLevel { get; set; }
        public override IDataImage.eDataWriteMode DataWriteMode { get; set; }
        public override bool UseFileDates { get; set; }
        public override bool VerifyData { get; set; }
        public override bool Mode2XA { get; set; }
        public override bool CacheMode { get; set; }
        public override bool TestMode { get; set; }
        public override bool CloseDisc { get; set; }
        public override bool BufferProtect { get; set; }

        public override OnWriteStatusEventHandler OnWriteStatusEvent { get; set; }
        public override OnWriteErrorEventHandler OnWriteErrorEvent { get; set; }
        public override OnTrackFileWarningEventHandler OnTrackFileWarningEvent { get; set; }
        public override OnFileVerifyEventHandler OnFileVerifyEvent { get; set; }
        public override FileLayout_ItemReplaceFileEventHandler FileLayout_OnItemReplaceFileEnumEvent { get; set; }
    }

    internal class FileLayout : IFileLayout
    {
        internal readonly List<IDataItem> Items = new List<IDataItem>();

        public override void AddItem(string sourceFilePath, string imagePath)
        {
            Items.Add(new DataItem(sourceFilePath, imagePath));
        }
    }

    internal class DataItem : IDataItem
    {
        private readonly string mSource;
        private readonly string mImagePath;

        internal DataItem(string source, string imagePath)
        {
            mSource = source;
            mImagePath = imagePath;
        }

        public override string GetImagePath() { return mImagePath; }
        public override string GetSourceFilePath() { return mSource; }
    }

    internal class VolumeInfo : IVolumeInfo
    {
        public override string VolumeID { get; set; }
    }
}

/*
 * Builds a security-level settings page and resets stored user rights. On every request it checks
 * the assistant security right, then fills one placeholder per category (maps, assistants, panels,
 * audio, video, info panels, services, calendar intervals, cameras) with one row control per
 * entry, each bound to a UserRight. The reset handlers delete files matching name patterns from
 * the user folder under the user-rights store, sometimes after deleting text entries through
 * HouseBaseAccess. Each handler then redirects to the same URL, so the rows are rebuilt from
 * whatever stored rights remain.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Web.UI.WebControls;
using System.IO;
using System.Web;

using InterfacesAndClasses;

using Visi2Classes;
using ASP;

public partial class Panels_Computer_Assistants_Security_ConfigUserLevels : Visi2PageBase {

  /// <summary>
  /// The rights check runs before InitMain, so it comes before any row control is built.
  /// </summary>
  protected void Page_Load(object sender, EventArgs e) {
    SecurityHelper.CheckRight(UserRightString.Assistant_Security, null);
    // Rows are added dynamically on every request, postbacks included, so the controls exist again
    // with the same IDs and ASP.NET can match their posted values and events.
    InitMain();
  }

  private void InitMain() {
    InitMapsControls();
    InitAssistantsControls();
    InitPanelControls();
    InitMediaAudioControls();
    InitMediaVideoControls();
    InitInfoPanelControls();
    InitServiceControls();
    InitCalendarControls();
    InitCamerasControls();
  }

  private void InitMapsControls() {
    // Rows appear in the order of this sorted list.
    IList l = Visi2Helper.GetSortedMaps();
    foreach (HouseBaseAccess map in l) {
      UserControls_Config_ConfigRowSecurityLevelControl control =
          (UserControls_Config_ConfigRowSecurityLevelControl)
          LoadControl(UserControlPath.Config_ConfigRowSecurityLevelControl);
      // The title falls back to the entry name twice: once as the ReadText default, and again if
      // the stored text is empty. For example, an entry "GroundFloor" with an empty title shows as
      // "GroundFloor".
      string title = map.ReadText(FrameworkText.AppTitle, map.EntryName);
      if (string.IsNullOrEmpty(title))
        title = map.EntryName;
      UserRight u = UserRight.Get(UserRightString.Map, map.EntryName);
      // Deriving the ID from the right's full name keeps it the same across requests, which
      // dynamic controls need in order to keep state between postbacks.
      control.ID = (Visi2Helper.GetStringWithoutSpecialChars(u.GetFullName()));
      control.UserRight = u;
      control.Title = title;
      control.Subtitle = u.LongDescription;
      PlaceHolderMapsShow.Controls.Add(control);
    }
  }

  private void InitAssistantsControls() {
    IList<Visi2Helper.Tab2Menu> l = Visi2Helper.GetSortedAssistants("");
    foreach (var item in l) {
      // Only menu items that have a right whose name starts with the Assistant_ prefix get a row.
      // Items without a right, or with another prefix, are skipped.
      if (item.UserRight != null && item.UserRight.Name.StartsWith(UserRightString.Assistant_)) {
        UserControls_Config_ConfigRowSecurityLevelControl control =
            (UserControls_Config_ConfigRowSecurityLevelControl)
            LoadControl(UserControlPath.Config_ConfigRowSecurityLevelControl);
        control.ID = (Visi2Helper.GetStringWithoutSpecialChars(item.UserRight.GetFullName()));
        control.UserRight = item.UserRight;
        // Assistant rows take their title from the right's short description, not from a text
        // file.
        control.Title = item.UserRight.ShortDescription;
        control.Subtitle = item.UserRight.LongDescription;
        PlaceHolderAssistantsShow.Controls.Add(control);
      }
    }
  }

  /// <summary>
  /// Uses the same per-entry pattern as maps, with the Panel right prefix.
  /// </summary>
  private void InitPanelControls() {
    IList l = Visi2Helper.GetSortedPanels();
    foreach (HouseBaseAccess panel in l) {
      UserControls_Config_ConfigRowSecurityLevelControl control =
          (UserControls_Config_ConfigRowSecurityLevelControl)
          LoadControl(UserControlPath.Config_ConfigRowSecurityLevelControl);
      string title = panel.ReadText(FrameworkText.AppTitle, panel.EntryName);
      if (string.IsNullOrEmpty(title))
        title = panel.EntryName;
      UserRight u = UserRight.Get(UserRightString.Panel, panel.EntryName);
      control.ID = (Visi2Helper.GetStringWithoutSpecialChars(u.GetFullName()));
      control.UserRight = u;
      control.Title = title;
      control.Subtitle = u.LongDescription;
      PlaceHolderPanelShow.Controls.Add(control);
    }
  }

  /// <summary>
  /// Uses the same pattern for the audio media tubes returned by GetSortedMediaTubes(true), with
  /// the MediaAuido right prefix.
  /// </summary>
  private void InitMediaAudioControls() {
    IList l = Visi2Helper.GetSortedMediaTubes(true);
    foreach (HouseBaseAccess mediaTube in l) {
      UserControls_Config_ConfigRowSecurityLevelControl control =
          (UserControls_Config_ConfigRowSecurityLevelControl)
          LoadControl(UserControlPath.Config_ConfigRowSecurityLevelControl);
      string title = mediaTube.ReadText(FrameworkText.AppTitle, mediaTube.EntryName);
      if (string.IsNullOrEmpty(title))
        title = mediaTube.EntryName;
      UserRight u = UserRight.Get(UserRightString.MediaAuido, mediaTube.EntryName);
      control.ID = (Visi2Helper.GetStringWithoutSpecialChars(u.GetFullName()));
      control.UserRight = u;
      control.Title = title;
      control.Subtitle = u.LongDescription;
      PlaceHolderMediaAudioShow.Controls.Add(control);
    }
  }

  /// <summary>
  /// Uses the same pattern for videos, with the MediaVideo right prefix.
  /// </summary>
  private void InitMediaVideoControls() {
    IList l = Visi2Helper.GetSortedVideos();
    foreach (HouseBaseAccess mediaTube in l) {
      UserControls_Config_ConfigRowSecurityLevelControl control =
          (UserControls_Config_ConfigRowSecurityLevelControl)
          LoadControl(UserControlPath.Config_ConfigRowSecurityLevelControl);
      string title = mediaTube.ReadText(FrameworkText.AppTitle, mediaTube.EntryName);
      if (string.IsNullOrEmpty(title))
        title = mediaTube.EntryName;
      UserRight u = UserRight.Get(UserRightString.MediaVideo, mediaTube.EntryName);
      control.ID = (Visi2Helper.GetStringWithoutSpecialChars(u.GetFullName()));
      control.UserRight = u;
      control.Title = title;
      control.Subtitle = u.LongDescription;
      PlaceHolderMediaVideoShow.Controls.Add(control);
    }
  }

  /// <summary>
  /// Uses the same pattern for info panels, with the Information right prefix.
  /// </summary>
  private void InitInfoPanelControls() {
    IList l = Visi2Helper.GetSortedInfos();
    foreach (HouseBaseAccess mediaTube in l) {
      UserControls_Config_ConfigRowSecurityLevelControl control =
          (UserControls_Config_ConfigRowSecurityLevelControl)
          LoadControl(UserControlPath.Config_ConfigRowSecurityLevelControl);
      string title = mediaTube.ReadText(FrameworkText.AppTitle, mediaTube.EntryName);
      if (string.IsNullOrEmpty(title))
        title = mediaTube.EntryName;
      UserRight u = UserRight.Get(UserRightString.Information, mediaTube.EntryName);
      control.ID = (Visi2Helper.GetStringWithoutSpecialChars(u.GetFullName()));
      control.UserRight = u;
      control.Title = title;
      control.Subtitle = u.LongDescription;
      PlaceHolderInfoPanelShow.Controls.Add(control);
    }
  }

  private void InitServiceControls() {
    IList<Visi2Helper.Tab2Menu> l = Visi2Helper.GetSortedServices("");
    foreach (var item in l) {
      // Services are filtered like assistants, but on the Service_ prefix.
      if (item.UserRight != null && item.UserRight.Name.StartsWith(UserRightString.Service_)) {
        UserControls_Config_ConfigRowSecurityLevelControl control =
            (UserControls_Config_ConfigRowSecurityLevelControl)
            LoadControl(UserControlPath.Config_ConfigRowSecurityLevelControl);
        control.ID = (Visi2Helper.GetStringWithoutSpecialChars(item.UserRight.GetFullName()));
        control.UserRight = item.UserRight;
        control.Title = item.UserRight.ShortDescription;
        control.Subtitle = item.UserRight.LongDescription;
        PlaceHolderServieShow.Controls.Add(control);
      }
    }
  }

  private void InitCalendarControls() {
    // Calendar intervals are found as subfolders on disk, not through a helper list. If the folder
    // is absent, no calendar rows are built.
    string calPath = Path.Combine(Visi2Helper.HouseBasePath, Tag.calendar, Ressource.Intervall);
    if (Directory.Exists(calPath)) {
      string[] folders = Directory.GetDirectories(calPath);
      foreach (string folder in folders) {
        HouseBaseAccess hba = new HouseBaseAccess(folder);
        // The title comes from the interval title text, falling back to the folder's entry name.
        string title = hba.ReadText(UserText.IntervallTitle, hba.EntryName);
        if (string.IsNullOrEmpty(title))
          title = hba.EntryName;
        UserControls_Config_ConfigRowSecurityLevelControl control =
            (UserControls_Config_ConfigRowSecurityLevelControl)
            LoadControl(UserControlPath.Config_ConfigRowSecurityLevelControl);
        // Each interval produces two rows, one for the show right and one for the edit right.
        // Their different right names give the two controls different IDs.
        UserRight u = UserRight.Get(UserRightString.CalendarShow, hba.EntryName);
        control.ID = (Visi2Helper.GetStringWithoutSpecialChars(u.GetFullName()));
        control.UserRight = u;
        control.Title = title;
        control.Subtitle = u.LongDescription;
        PlaceHolderCalendarShow.Controls.Add(control);
        // A fresh control is loaded because the first one already belongs to the show placeholder.
        control =
            (UserControls_Config_ConfigRowSecurityLevelControl)
            LoadControl(UserControlPath.Config_ConfigRowSecurityLevelControl);
        u = UserRight.Get(UserRightString.CalendarEdit, hba.EntryName);
        control.ID = (Visi2Helper.GetStringWithoutSpecialChars(u.GetFullName()));
        control.UserRight = u;
        control.Title = title;
        control.Subtitle = u.LongDescription;
        PlaceHolderCalendarEdit.Controls.Add(control);
      }
    }
  }

  private void InitCamerasControls() {
    string calPath = Path.Combine(Visi2Helper.HouseBasePath, Tag.webcam, Tag.cameras);
    if (Directory.Exists(calPath)) {
      string[] folders = Directory.GetDirectories(calPath);
      HouseBaseAccess hba;
      foreach (string folder in folders) {
        hba = new HouseBaseAccess(folder);
        // Camera rows use the description, or else the entry name, as the title.
        string description = hba.GetDescOrEntryName();
        UserControls_Config_ConfigRowSecurityLevelControl control =
            (UserControls_Config_ConfigRowSecurityLevelControl)
            LoadControl(UserControlPath.Config_ConfigRowSecurityLevelControl);
        UserRight u = UserRight.Get(UserRightString.WebCam, hba.EntryName);
        control.ID = (Visi2Helper.GetStringWithoutSpecialChars(u.GetFullName()));
        control.UserRight = u;
        control.Title = description;
        control.Subtitle = u.LongDescription;
        PlaceHolderCamerasShow.Controls.Add(control);
      }
    }
  }

  private void DeleteFile(string search) {
    // Matches search against file names in the top level of the user folder only. A pattern such
    // as "*." + X matches names ending in ".X", while X + "*" matches names starting with X. If
    // nothing matches, nothing is deleted.
    foreach (string file in Directory.GetFiles(Path.Combine(Visi2Helper.HouseBasePath, HouseBaseAccess.TAG_ASSISTANTS, HouseBaseAccess.NAME_USER_RIGHT, ConfigControlHelper.USER), search)) {
      File.Delete(file);
    }
  }

  protected void ButtonGeneralResetClicked(object sender, EventArgs e) {
    DeleteFile("*." + UserRightString.Assistant_);
    DeleteFile("*." + UserRightString.Service_);
    DeleteFile(UserRightString.MediaAuido + "*");
    // Redirecting issues a fresh GET, so the rows are rebuilt without the deleted rights and a
    // browser refresh does not repost the reset.
    Response.Redirect(Request.RawUrl);
  }

  protected void ButtonMapsResetClicked(object sender, EventArgs e) {
    DeleteFile(UserRightString.Map + "*");
    Response.Redirect(Request.RawUrl);
  }

  protected void ButtonPanelResetClicked(object sender, EventArgs e) {
    DeleteFile(UserRightString.Panel + "*");
    Response.Redirect(Request.RawUrl);
  }

  protected void ButtonInfoPanelResetClicked(object sender, EventArgs e) {
    DeleteFile(UserRightString.Information + "*");
    Response.Redirect(Request.RawUrl);
  }

  protected void ButtonMediaAudioResetClicked(object sender, EventArgs e) {
    DeleteFile(UserRightString.MediaAuido + "*");
    Response.Redirect(Request.RawUrl);
  }

  protected void ButtonMediaVideoResetClicked(object sender, EventArgs e) {
    DeleteFile(UserRightString.MediaVideo + "*");
    Response.Redirect(Request.RawUrl);
  }

  protected void ButtonAssistantsResetClicked(object sender, EventArgs e) {
    // Deletes the stored text entry under each assistant right's full name before removing the
    // prefix-matched files. Items without a right are skipped.
    string userPath = Path.Combine(Visi2Helper.HouseBasePath, HouseBaseAccess.TAG_ASSISTANTS, HouseBaseAccess.NAME_USER_RIGHT, ConfigControlHelper.USER);
    HouseBaseAccess hba = new HouseBaseAccess(userPath);
    IList<Visi2Helper.Tab2Menu> l = Visi2Helper.GetSortedAssistants("");
    foreach (var item in l) {
      if (item.UserRight != null)
        hba.DeleteText(item.UserRight.GetFullName());
    }
    DeleteFile(UserRightString.Assistant_ + "*");
    DeleteFile(UserRightString.Camera + "*");
    DeleteFile(UserRightString.CalendarEdit + "*");
    DeleteFile(UserRightString.CalendarShow + "*");
    Response.Redirect(Request.RawUrl);
  }

  /// <summary>
  /// Clears services the same way: first the per-right text entries, then the files matching the
  /// listed prefixes.
  /// </summary>
  protected void ButtonServiceResetClicked(object sender, EventArgs e) {
    string userPath = Path.Combine(Visi2Helper.HouseBasePath, HouseBaseAccess.TAG_ASSISTANTS, HouseBaseAccess.NAME_USER_RIGHT, ConfigControlHelper.USER);
    HouseBaseAccess hba = new HouseBaseAccess(userPath);
    IList<Visi2Helper.Tab2Menu> l = Visi2Helper.GetSortedServices("");
    foreach (var item in l) {
      if (item.UserRight != null)
        hba.DeleteText(item.UserRight.GetFullName());
    }
    DeleteFile(UserRightString.Service_ + "*");
    DeleteFile(UserRightString.Account + "*");
    DeleteFile(UserRightString.ConnectionStateRegistrationSetting + "*");
    DeleteFile(UserRightString.ConnectionStateRegistrationState + "*");
    DeleteFile(UserRightString.ConnectionStateRegistrationState + "*");
    Response.Redirect(Request.RawUrl);
  }

  protected void ButtonCalendarResetClicked(object sender, EventArgs e) {
    // Removes only files whose names end with the CalendarEdit suffix.
    DeleteFile("*." + UserRightString.CalendarEdit);
    Response.Redirect(Request.RawUrl);
  }

  protected void ButtonSpecialResetClicked(object sender, EventArgs e) {
    // These patterns contain no wildcard, so each call matches at most one file with exactly that
    // name.
    DeleteFile(UserRightString.Overviews + "." + UserRightString.Activate);
    DeleteFile(UserRightString.Overviews + "." + UserRightString.Edit);
    DeleteFile(UserRightString.Overviews + "." + UserRightString.Show);
    Response.Redirect(Request.RawUrl);
  }

  protected void ButtonCamerasResetClicked(object sender, EventArgs e) {
    // Removes files whose names end with the WebCam suffix, then reloads the page.
    DeleteFile("*." + UserRightString.WebCam);
    Response.Redirect(Request.RawUrl);
  }

}

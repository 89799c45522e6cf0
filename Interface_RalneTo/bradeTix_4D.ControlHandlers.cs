/*
 * Turns user-interface events of the control into actions. Two buttons step through tracks, one
 * hides the panel, and eight mouse handlers raise KeyPressedEvent or KeyReleasedEvent for four
 * fixed positions, all using the shared switchAddress. An event-driven check switches to
 * FallbackPanel when the evaluated "aktPanel" text is blank, setting actPanel and panelIndex
 * before calling changeActive(true). LoadAlbumPhotos refills photoQueue from a Picasa album whose
 * title matches a panel name, and resets photoIndex. A link click writes a stand-by command into a
 * house database file.
 */
#pragma warning restore 114
using System;
using Google.GData.Photos;
using Google.GData.Client;
using InterfacesAndClasses;
using Timer = System.Windows.Forms.Timer;


using System.Windows.Forms;


using BradeTix;
namespace Interface_RalneTo
{
    public partial class bradeTix_4D : UserControl
    {
        #region IDisposable Member

        protected override void Dispose(bool disposing)
        {
            // The designer container is disposed only on an explicit dispose, before the base
            // class's own dispose.
            if(disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        #endregion

        #region Mein Control Code
        #region Tasten

        private void HandleStartup(Object e, EventArgs o)
        {
            // HandleStartup moves forward with NextTrack and HandleRefresh moves back with
            // PreviousTrack, so the two buttons are mirror images. Neither catches exceptions, so
            // any failure reaches whatever raised the event.
            NextTrack();
        }

        private void HandleRefresh(Object e, EventArgs o)
        {
            PreviousTrack();
        }

        private void HandleHidePanel(Object e, EventArgs o)
        {
            changeActive(false);
        }

        private void HandlePressPosition1(Object e, MouseEventArgs o)
        {
            // Each handler builds the event arguments from switchAddress, the key state and its fixed
            // position, then raises the event. Exceptions, including an unsubscribed event, are
            // shown in a message box naming the handler instead of propagating into the mouse
            // event.
            try
            {
                KeyStateChangedEventArgs args = new KeyStateChangedEventArgs(switchAddress, eKeyState.KeyPressed, ePositionId.UpperLeft);
                KeyPressedEvent(e, args);
            }
            catch (Exception Ex)
            {
                MessageBox.Show("HandlePressPosition1" + Environment.NewLine + Ex.ToString() + Environment.NewLine + Ex.Source);
            }
        }

        /// <summary>
        /// Pairs with HandlePressPosition1: the address and position are the same and only the key
        /// state and the raised event differ. Subscribers can therefore match a release to its
        /// press by position.
        /// </summary>
        private void HandleReleasePosition1(Object e, MouseEventArgs o)
        {
            try
            {
                KeyStateChangedEventArgs args = new KeyStateChangedEventArgs(switchAddress, eKeyState.KeyReleased, ePositionId.UpperLeft);
                KeyReleasedEvent(e, args);
            }
            catch (Exception Ex)
            {
                MessageBox.Show("HandleReleasePosition1" + Environment.NewLine + Ex.ToString() + Environment.NewLine + Ex.Source);
            }
        }

        /// <summary>
        /// Numbered positions map to corners as 1 UpperLeft, 2 UpperRight, 3 LowerLeft and 4
        /// LowerRight.
        /// </summary>
        private void HandlePressPosition2(Object e, MouseEventArgs o)
        {
            try
            {
                KeyStateChangedEventArgs args = new KeyStateChangedEventArgs(switchAddress, eKeyState.KeyPressed, ePositionId.UpperRight);
                KeyPressedEvent(e, args);
            }
            catch (Exception Ex)
            {
                MessageBox.Show("HandlePressPosition2" + Environment.NewLine + Ex.ToString() + Environment.NewLine + Ex.Source);
            }
        }

        private void HandleReleasePosition2(Object e, MouseEventArgs o)
        {
            try
            {
                KeyStateChangedEventArgs args = new KeyStateChangedEventArgs(switchAddress, eKeyState.KeyReleased, ePositionId.UpperRight);
                KeyReleasedEvent(e, args);
            }
            catch (Exception Ex)
            {
                MessageBox.Show("HandleReleasePosition2" + Environment.NewLine + Ex.ToString() + Environment.NewLine + Ex.Source);
            }
        }

        private void HandlePressPosition3(Object e, MouseEventArgs o)
        {
            try
            {
                KeyStateChangedEventArgs args = new KeyStateChangedEventArgs(switchAddress, eKeyState.KeyPressed, ePositionId.LowerLeft);
                KeyPressedEvent(e, args);
            }
            catch (Exception Ex)
            {
                MessageBox.Show("HandlePressPosition3" + Environment.NewLine + Ex.ToString() + Environment.NewLine + Ex.Source);
            }
        }

        private void HandleReleasePosition3(Object e, MouseEventArgs o)
        {
            try
            {
                KeyStateChangedEventArgs args = new KeyStateChangedEventArgs(switchAddress, eKeyState.KeyReleased, ePositionId.LowerLeft);
                KeyReleasedEvent(e, args);
            }
            catch (Exception Ex)
            {
                MessageBox.Show("HandleReleasePosition3" + Environment.NewLine + Ex.ToString() + Environment.NewLine + Ex.Source);
            }
        }

        private void HandlePressPosition4(Object e, MouseEventArgs o)
        {
            try
            {
                KeyStateChangedEventArgs args = new KeyStateChangedEventArgs(switchAddress, eKeyState.KeyPressed, ePositionId.LowerRight);
                KeyPressedEvent(e, args);
            }
            catch (Exception Ex)
            {
                MessageBox.Show("HandlePressPosition4" + Environment.NewLine + Ex.ToString() + Environment.NewLine + Ex.Source);
            }
        }

        private void HandleReleasePosition4(Object e, MouseEventArgs o)
        {
            try
            {
                KeyStateChangedEventArgs args = new KeyStateChangedEventArgs(switchAddress, eKeyState.KeyReleased, ePositionId.LowerRight);
                KeyReleasedEvent(e, args);
            }
            catch (Exception Ex)
            {
                MessageBox.Show("HandleReleasePosition4" + Environment.NewLine + Ex.ToString() + Environment.NewLine + Ex.Source);
            }
        }
        #endregion

        #region diverse Anzeige

        private void CheckFallbackPanel(Object e, EventArgs o)
        {
            try
            {
                // Nothing happens when FallbackPanel is empty or whitespace, and a null
                // FallbackPanel throws here and ends in the catch. The switch happens only when
                // the "aktPanel" text is blank after EvaluateScript; for example, a result of "  "
                // trims to empty and triggers it.
                if (FallbackPanel.Trim() != "")
                    if (EvaluateScript(this.houseAccess.ReadText("aktPanel", "")).Trim() == "")
                    {
                        actPanel = FallbackPanel;
                        panelIndex = -1;
                        changeActive(true);
                    }
            }
            catch (Exception Ex)
            {
                // Reported under the label "Refresh_Tick_Delegate" with code 0, not under this
                // method's name.
                errorReporter.RaiseError("Refresh_Tick_Delegate", 0, Ex.ToString(), Ex.Source);
            }
        }

        #endregion

        #region Picasa
        private void LoadAlbumPhotos(string panelName, string userName, string userPassword)
        {
            try
            {
                // The queue and index are reset before any network call. A failure therefore
                // leaves photoQueue empty, or holding only the URLs added before the exception.
                photoQueue.Clear();
                photoIndex = 0;
                AlbumQuery query = new AlbumQuery();
                PicasaFeed feed = null;



                photoService = new PicasaService("applicationName");
                photoService.setUserCredentials(userName, userPassword);
                // The credentials are exchanged for a ClientLogin token, which is then set on the
                // service so that the following queries run authenticated.
                String magicCookie = photoService.QueryClientLoginToken();
                photoService.SetAuthenticationToken(magicCookie);
                query.Uri = new System.Uri(PicasaQuery.CreatePicasaUri(""));
                feed = photoService.Query(query);
                if (feed != null)
                {
                    if (feed.Entries.Count > 0)
                    {
                        // Album titles are compared trimmed and upper-cased, so panel "Garden "
                        // matches album "GARDEN". Every matching album is appended, so two albums
                        // with the same title both add their photos to the queue.
                        foreach (PicasaEntry entry in feed.Entries)
                            if (entry.Title.Text.Trim().ToUpper() == panelName.Trim().ToUpper())
                            {
                                String photoUri = entry.FeedUri;
                                if (photoUri != null)
                                {
                                    PhotoQuery queryPhoto = new PhotoQuery(photoUri);
                                    // At most 200 photos are requested for each matching album.
                                    queryPhoto.NumberToRetrieve = 200;
                                    PicasaFeed feedPhoto = photoService.Query(queryPhoto);
                                    foreach (PicasaEntry entryPhoto in feedPhoto.Entries)
                                    {
                                        string photoUrl;
                                        // Each photo's URL comes from the "url" attribute of its
                                        // media content, and URLs are queued in feed order.
                                        photoUrl = entryPhoto.Media.Content.Attributes["url"].ToString();
                                        photoQueue.Add(photoUrl);
                                    }
                                }
                            }
                    }
                }
            }
            catch (Exception Ex)
            {
                // Failures are reported under the label "loadPiccasa_byAlbumName" instead of this
                // method's name.
                errorReporter.RaiseError("loadPiccasa_byAlbumName", 0, Ex.ToString(), Ex.Source);
            }
        }



        private void switchPanel_Banner_LinkClicked(Object e, LinkLabelLinkClickedEventArgs o)
        {
            // The database file path is built from houseAccess.HauseBasePath. There is no try
            // block, so a failed open or write propagates into the link click event.
            HouseBaseAccess houseBaseAccess = new HouseBaseAccess(houseAccess.HauseBasePath + "\\Serversteuerung.mdf");
            houseBaseAccess.WriteText("intActCommand", "stand by");
        }
        #endregion
        #endregion
    }
}

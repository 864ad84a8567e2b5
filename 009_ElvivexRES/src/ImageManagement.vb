Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' Hands out shared icons, image lists, cursors, frame pieces, the splash image and theme
''' colors by enum value. Everything is Shared. Results depend on the two shared settings below
''' at the moment of the call. Lookups that find no match return Nothing, except GetCursor and
''' GetColor, which return Cursors.Default and a default Color.
''' </summary>
Public Class ImageManagement

    ''' <summary>
    ''' Members have no explicit values, so each one's value is its declaration position,
    ''' counted from 0. For example, Camera_Normal is 0, ServerGood is 19, FolderImage is 29,
    ''' Layout1 is 33, Range is 42, Layout1on is 43 and Layout2 is 77. Each value is used as a
    ''' position in the list built by GetNewMainImgList. A new member goes at the end, and its
    ''' image is added at the same position there. Inserting a member mid-list renumbers every
    ''' member after it.
    ''' </summary>
    Public Enum mainImgList
        ''' <summary>
        ''' Value 0, so a mainImgList variable that was never assigned also holds Camera_Normal.
        ''' Position 0 of GetNewMainImgList is the cameraOn resource. Camera_Selected (2) and
        ''' PtzCamera (3) draw that same cameraOn image. A tree node switched among these three
        ''' members therefore shows no visible change while the list from GetNewMainImgList is
        ''' attached.
        ''' </summary>
        Camera_Normal
        Camera_Off
        Camera_Selected
        PtzCamera
        ServerImage
        ServerImage_Selected
        ToolsImage
        ToolsImage_Selected
        HealthImage
        HealthImage_Selected
        FacilityMap
        FacilityMap_Selected
        LayoutImage
        LayoutImage_Selected
        UsersImage
        ScheduleImage
        ScheduleImage_Selected
        POSImage
        PosImage_Selected
        ''' <summary>
        ''' ServerGood is 19 and ServerGood_Selected 20. Most members from here to
        ''' ServerWarning_Selected at 28 come in normal and selected pairs that point at one
        ''' resource added twice: newServer at 19 and 20, treeimg21 at 21 and 22, treeimg25 at 25
        ''' and 26, treeimg27 at 27 and 28. CameraGood (23) and CameraBad (24) break the pairing and
        ''' reuse cameraOn and cameraOff from positions 0 and 1. Switching a node to a _Selected
        ''' member here changes its index but not its picture.
        ''' </summary>
        ServerGood
        ServerGood_Selected
        ServerBad
        ServerBad_Selected
        CameraGood
        CameraBad
        ServerUnknown
        ServerUnknown_Selected
        ServerWarning
        ServerWarning_Selected

        ''' <summary>
        ''' FolderImage is 29 and FolderOpenImage 30. They draw closedFolder and openFolder, the
        ''' same resources GetImage returns for GeneralImageList.FolderClosed and FolderOpen, so a
        ''' folder drawn from this list and one fetched through GetImage use one image. VideoFile
        ''' (31) and VideoFile_Selected (32) draw tapeOff and tapeOn, two different resources, so
        ''' selection does change that picture.
        ''' </summary>
        FolderImage
        FolderOpenImage
        VideoFile
        VideoFile_Selected

        ''' <summary>
        ''' Layout1 is 33, and the nine normal layout members run to Layout25 at 41. They are drawn
        ''' by layoutOne and then the resources named two through nine in that order. Member numbers
        ''' and resource names do not line up: Layout4 (34) draws two, Layout8 (35) draws three and
        ''' Layout25 (41) draws nine. Go by position when changing an image here, not by the number
        ''' in either name.
        ''' </summary>
        Layout1
        Layout4
        Layout8
        Layout9
        Layout10
        Layout13
        Layout13_2
        Layout16
        Layout25
        ''' <summary>
        ''' Range is 42 and sits between the nine normal layout members and their On partners. The
        ''' nine normal layouts plus Range fill 33 to 42, and that extra slot is what puts every On
        ''' member ten positions after its normal member rather than nine.
        ''' </summary>
        Range
        ''' <summary>
        ''' Layout1on is 43 and is spelled with a lowercase "on", unlike the other On members. VB
        ''' identifiers are not case-sensitive, so code that writes mainImgList.Layout1On binds to
        ''' this member anyway. Its image is oneOn, and the block ends with Layout25On at 51, drawn
        ''' by nineOn.
        ''' </summary>
        Layout1on
        Layout4On
        Layout8On
        Layout9On
        Layout10On
        Layout13On
        Layout13_2On
        Layout16On
        Layout25On
        ''' <summary>
        ''' CameraNull is 52 and draws cameraNull, the same resource GetImage returns for
        ''' GeneralImageList.CameraNull when ImageDark is False. Sound at 53 likewise shares the
        ''' sound resource with GetImage's Sound member, so these two icons match between the tree
        ''' list and GetImage in the light theme.
        ''' </summary>
        CameraNull
        Sound
        TaskButtons
        TaskButtonOn
        TaskButtonOff
        ''' <summary>
        ''' AccessClosed is 57 and AccessOpen 58. They draw door and doorover, the two resources
        ''' GetImage uses for GeneralImageList.Door_Closed and Door_Open, so an access point shown
        ''' from this list matches the images those GetImage members return.
        ''' </summary>
        AccessClosed
        AccessOpen
        ''' <summary>
        ''' Layout36 is 59 and Layout36On 60. These two come after the access members rather than
        ''' inside the 33 to 51 layout block, so the ten-position gap between a normal and an On
        ''' layout does not hold for them: Layout36On is only one past Layout36. Layout19 (63) and
        ''' Layout19On (64) follow the same adjacent pattern.
        ''' </summary>
        Layout36
        Layout36On
        Decoder
        CameraTour
        Layout19
        Layout19On
        LiveView
        ''' <summary>
        ''' ServerGood64 is 66 and ServerGood64_Selected 67. Both draw newServer64, while ServerGood
        ''' and ServerGood_Selected at 19 and 20 draw newServer. Picking one pair or the other picks
        ''' the source resource, but the list draws both at its 16 by 16 size.
        ''' </summary>
        ServerGood64
        ServerGood64_Selected
        ''' <summary>
        ''' CameraBlue is 68 and draws CameraGreen_Blue. GetImage returns that same resource for
        ''' GeneralImageList.CameraGray_Selected when ImageDark is False.
        ''' </summary>
        CameraBlue
        PtzOn
        PtzOff
        ''' <summary>
        ''' PanicAlarmOn, PanicAlarmOff and PanicAlarmOK are 71 to 73 and draw Alarm_On, Alarm_Off
        ''' and Alarm_OK. The Alarm_Off resource used here is the one GetImage returns for
        ''' Alarm_Map_Off, not for GeneralImageList.Alarm_Off, which gives alarm_01. The panic-off
        ''' tree icon therefore matches the map alarm icon.
        ''' </summary>
        PanicAlarmOn
        PanicAlarmOff
        PanicAlarmOK
        Connect
        ServerSecure
        GuardTour
        Layout2
    End Enum

    ''' <summary>
    ''' One value for the whole application, True by default. GetImage reads it for the
    ''' camera-state, view and Buzzer icons, and GetColor reads it for three of the four
    ''' ColoredItem values. The image lists, GetAuxImage, GetActionImg, GetFrameImage and the
    ''' cursors do not read it.
    ''' </summary>
    Public Shared ImageDark As Boolean = True

    ''' <summary>
    ''' Read only by the _Pressed and Buzzer_Down branches of GetImage, each time they run.
    ''' Orange by default.
    ''' </summary>
    Public Shared StyleSheetColor As StyleColor = StyleColor.Orange

    ''' <summary>
    ''' Positions match DarkImageIndex one for one. For example, Camera is 0 and About is 9, and
    ''' BoxOutline at 8 is the ZoomStop_Dark resource. Each call returns a new ImageList that
    ''' the caller owns. ImageSize is left at its default of 16 by 16, so every resource here is
    ''' drawn at that size from the list.
    ''' </summary>
    Public Shared Function GetDarkImgList() As ImageList
        ' Nothing is cached in a shared field, so two controls filled by separate calls hold
        ' separate ImageList objects. Changing the ImageSize or images of one list does not touch
        ' the other. The Adds follow DarkImageIndex order, which lets a DarkImageIndex value serve
        ' directly as an ImageIndex.
        Dim tmpImgList As New ImageList

        ' Camera_Dark at position 0 is the resource GetImage returns for the eight camera states
        ' in its dark-theme pass. A control using this list with DarkImageIndex.Camera therefore
        ' shows the same camera that GetImage gives in the dark theme.
        tmpImgList.Images.Add(My.Resources.Camera_Dark)
        tmpImgList.Images.Add(My.Resources.Server_Dark)
        tmpImgList.Images.Add(My.Resources.UsersGroups_Dark)
        tmpImgList.Images.Add(My.Resources.Folder_Dark)
        ' PTZCamera_Dark at 4 and PTZCameraSmall_Dark at 7 are the same resources GetImage returns
        ' for GeneralImageList.PtzCamera_Dark and PtzCameraSmall_Dark. An icon taken from this
        ' list by DarkImageIndex and one fetched through GetImage match.
        tmpImgList.Images.Add(My.Resources.PTZCamera_Dark)
        tmpImgList.Images.Add(My.Resources.Close_Dark)
        tmpImgList.Images.Add(My.Resources.Lock_Dark)
        tmpImgList.Images.Add(My.Resources.PTZCameraSmall_Dark)
        tmpImgList.Images.Add(My.Resources.ZoomStop_Dark)
        ' About_Dark at 9 closes the list. A new DarkImageIndex member would need an Add after
        ' this one and an Add at position 10 of GetLightImgList. Position 10 there is already
        ' Camera360_White, so that entry and every later light-only entry would have to move,
        ' changing the numbers callers use for them.
        tmpImgList.Images.Add(My.Resources.About_Dark)


        Return tmpImgList
    End Function
    ''' <summary>
    ''' The first ten positions hold the light counterparts, in the same order as
    ''' GetDarkImgList. A DarkImageIndex value therefore picks the matching icon from either
    ''' list. Position 0 is Camera_Light. Positions 10 to 14 exist only in this list and have no
    ''' DarkImageIndex member. Lock_White appears twice, at 6 and at 12. Each call returns a new
    ''' list at the default 16 by 16 size.
    ''' </summary>
    Public Shared Function GetLightImgList() As ImageList
        ' Built the same way as GetDarkImgList: a new list on every call, at the default 16 by 16
        ' size, filled in index order. DarkImageIndex values select positions 0 to 9, and callers
        ' reach positions 10 to 14 only by raw number.
        Dim tmpImgList As New ImageList

        ' GetImage returns Camera_Light for the four selected camera states in its dark-theme
        ' pass. GetImage returns this resource from no other path, so the light list's camera icon
        ' matches the dark theme's selected camera rather than any light-theme camera state.
        tmpImgList.Images.Add(My.Resources.Camera_Light)
        ' The entries mix _Light and _White resource names. Server_White at 1 and the other _White
        ' entries are the same resources GetImage returns for the matching _White members, such as
        ' GeneralImageList.Server_White and UsersGroups_White. Order alone ties each entry to its
        ' DarkImageIndex member, so the names here never have to match the enum.
        tmpImgList.Images.Add(My.Resources.Server_White)
        tmpImgList.Images.Add(My.Resources.UsersGroups_White)
        tmpImgList.Images.Add(My.Resources.Folder_White)
        tmpImgList.Images.Add(My.Resources.PTZCamera_White)
        tmpImgList.Images.Add(My.Resources.Close_White)
        tmpImgList.Images.Add(My.Resources.Lock_White)
        tmpImgList.Images.Add(My.Resources.PTZCameraSmall_White)
        tmpImgList.Images.Add(My.Resources.ZoomStop_White)
        tmpImgList.Images.Add(My.Resources.About_White)
        ' From here on there are no dark-list counterparts. Camera360_White is position 10, so
        ' callers reach these entries by number alone.
        tmpImgList.Images.Add(My.Resources.Camera360_White)
        tmpImgList.Images.Add(My.Resources.CameraFixed_White)
        tmpImgList.Images.Add(My.Resources.Lock_White)
        ' FolderSmall_White at 13 and PlayRecordedSmall_White at 14 are the same resources
        ' GetImage returns for the GeneralImageList members of those names. A tree icon taken from
        ' here by number matches a button image fetched through GetImage.
        tmpImgList.Images.Add(My.Resources.FolderSmall_White)
        tmpImgList.Images.Add(My.Resources.PlayRecordedSmall_White)

        Return tmpImgList
    End Function
    ''' <summary>
    ''' Builds the image list that mainImgList indexes. Each Add lands at the position equal to
    ''' one member's value. For example, Camera_Normal (0) is cameraOn, FolderImage (29) is
    ''' closedFolder, Layout1 (33) is layoutOne and GuardTour (76) is GuardTour. The list is
    ''' indexed by position, not by name. Adding, removing or reordering any line here shifts
    ''' every later image onto the wrong member, so the enum and this method must always change
    ''' together and in the same order.
    ''' </summary>
    Public Shared Function GetNewMainImgList() As ImageList
        ' No key is passed to Add, so entries can be found only by their number, never by a name.
        ' Each Add appends, so an entry's position equals the number of Adds before it. Deleting
        ' one Add pulls every later image one place down onto the wrong mainImgList member.
        Dim tmpImgList As New ImageList
        ' cameraOn at 0 and cameraOff at 1 come back at 23 and 24 for CameraGood and CameraBad.
        ' Camera_Normal and CameraGood are therefore drawn identically, and so are Camera_Off and
        ' CameraBad.
        tmpImgList.Images.Add(My.Resources.cameraOn)
        tmpImgList.Images.Add(My.Resources.cameraOff)
        ' Camera_Selected and PtzCamera reuse cameraOn. Each slot still has to be filled so
        ' that every later member keeps its position.
        tmpImgList.Images.Add(My.Resources.cameraOn)
        tmpImgList.Images.Add(My.Resources.cameraOn)
        ' Several selected states from here on reuse the normal-state resource, so the two
        ' look the same in this list. The duplicate Adds are what keep the positions aligned.
        tmpImgList.Images.Add(My.Resources.allServers)
        tmpImgList.Images.Add(My.Resources.allServers)
        ' treeimg6 fills ToolsImage and ToolsImage_Selected at 6 and 7, and treeimg8 fills
        ' HealthImage and HealthImage_Selected at 8 and 9. Like allServers at 4 and 5, each pair
        ' repeats one resource, so selecting these nodes changes their index but not the image
        ' shown.
        tmpImgList.Images.Add(My.Resources.treeimg6)
        tmpImgList.Images.Add(My.Resources.treeimg6)
        tmpImgList.Images.Add(My.Resources.treeimg8)
        tmpImgList.Images.Add(My.Resources.treeimg8)
        ' FacilityMap at 10 and FacilityMap_Selected at 11 are the first normal and selected pair
        ' drawn with two different resources, facilityMap and facilityMapOn. Here, unlike the
        ' server, tools and health pairs above, switching to the selected member does change the
        ' picture.
        tmpImgList.Images.Add(My.Resources.facilityMap)
        tmpImgList.Images.Add(My.Resources.facilityMapOn)
        ' layouts fills LayoutImage and LayoutImage_Selected at 12 and 13. treeimg14, added next
        ' at 14 for UsersImage, is the same resource GetImage returns for GeneralImageList.People.
        tmpImgList.Images.Add(My.Resources.layouts)
        tmpImgList.Images.Add(My.Resources.layouts)
        tmpImgList.Images.Add(My.Resources.treeimg14)
        ' events at 15 and 16 serves ScheduleImage and ScheduleImage_Selected. treeimg17 at 17 and
        ' 18 serves POSImage and PosImage_Selected. Both are repeated pairs, so selection does not
        ' change either icon.
        tmpImgList.Images.Add(My.Resources.events)
        tmpImgList.Images.Add(My.Resources.events)
        tmpImgList.Images.Add(My.Resources.treeimg17)
        tmpImgList.Images.Add(My.Resources.treeimg17)
        ' newServer at 19 and 20 serves ServerGood and ServerGood_Selected. The larger newServer64
        ' comes much later, at 66 and 67, for the ServerGood64 pair.
        tmpImgList.Images.Add(My.Resources.newServer)
        tmpImgList.Images.Add(My.Resources.newServer)
        tmpImgList.Images.Add(My.Resources.treeimg21)
        tmpImgList.Images.Add(My.Resources.treeimg21)
        tmpImgList.Images.Add(My.Resources.cameraOn)
        tmpImgList.Images.Add(My.Resources.cameraOff)
        tmpImgList.Images.Add(My.Resources.treeimg25)
        tmpImgList.Images.Add(My.Resources.treeimg25)
        tmpImgList.Images.Add(My.Resources.treeimg27)
        tmpImgList.Images.Add(My.Resources.treeimg27)
        tmpImgList.Images.Add(My.Resources.closedFolder)
        tmpImgList.Images.Add(My.Resources.openFolder)
        ' tapeOff and tapeOn at 31 and 32 serve VideoFile and VideoFile_Selected. GetImage's
        ' TapeOn member returns a different resource, tapeOn_grey, so the tape icon from this list
        ' and the one from GetImage are not the same image.
        tmpImgList.Images.Add(My.Resources.tapeOff)
        tmpImgList.Images.Add(My.Resources.tapeOn)
        ' Layout1 to Layout25 sit at positions 33 to 41, Range at 42, and the On variants at
        ' 43 to 51. Each On image is therefore exactly ten positions after its normal image,
        ' for example Layout4 at 34 and Layout4On at 44.
        tmpImgList.Images.Add(My.Resources.layoutOne)
        tmpImgList.Images.Add(My.Resources.two)
        tmpImgList.Images.Add(My.Resources.three)
        tmpImgList.Images.Add(My.Resources.four)
        tmpImgList.Images.Add(My.Resources.five)
        tmpImgList.Images.Add(My.Resources.six)
        tmpImgList.Images.Add(My.Resources.seven)
        tmpImgList.Images.Add(My.Resources.eight)
        tmpImgList.Images.Add(My.Resources.nine)
        tmpImgList.Images.Add(My.Resources.Range)
        tmpImgList.Images.Add(My.Resources.oneOn)
        tmpImgList.Images.Add(My.Resources.twoOn)
        tmpImgList.Images.Add(My.Resources.threeOn)
        tmpImgList.Images.Add(My.Resources.fourOn)
        tmpImgList.Images.Add(My.Resources.fiveOn)
        tmpImgList.Images.Add(My.Resources.sixOn)
        tmpImgList.Images.Add(My.Resources.sevenOn)
        tmpImgList.Images.Add(My.Resources.eightOn)
        tmpImgList.Images.Add(My.Resources.nineOn)
        ' cameraNull at 52 opens the entries after the On layouts. From 52 to 58 they serve
        ' CameraNull, Sound, TaskButtons, TaskButtonOn, TaskButtonOff, AccessClosed and
        ' AccessOpen, one resource each.
        tmpImgList.Images.Add(My.Resources.cameraNull)
        tmpImgList.Images.Add(My.Resources.sound)
        tmpImgList.Images.Add(My.Resources.taskButtons)
        tmpImgList.Images.Add(My.Resources.taskButtonOn)
        tmpImgList.Images.Add(My.Resources.taskButtonoff)
        tmpImgList.Images.Add(My.Resources.door)
        tmpImgList.Images.Add(My.Resources.doorover)
        tmpImgList.Images.Add(My.Resources.nine)
        tmpImgList.Images.Add(My.Resources.nineOn)
        ' Decoder is 61 and CameraTour 62. LayoutSmall19 and LayoutSmall19On follow at 63 and 64
        ' for Layout19 and Layout19On, then LiveView at 65.
        tmpImgList.Images.Add(My.Resources.Decoder)
        tmpImgList.Images.Add(My.Resources.CameraTour)
        tmpImgList.Images.Add(My.Resources.LayoutSmall19)
        tmpImgList.Images.Add(My.Resources.LayoutSmall19On)
        tmpImgList.Images.Add(My.Resources.LiveView)
        ' ServerGood64 and ServerGood64_Selected, at 66 and 67, share one resource. The list
        ' scales it to its 16 by 16 default when drawing.
        tmpImgList.Images.Add(My.Resources.newServer64)
        tmpImgList.Images.Add(My.Resources.newServer64)
        tmpImgList.Images.Add(My.Resources.CameraGreen_Blue)
        ' PtzCameraOn and PtzCameraOff at 69 and 70 serve PtzOn and PtzOff. The separate PtzCamera
        ' member at 3 draws cameraOn, not either of these, so a PTZ camera shown with PtzCamera
        ' looks like a fixed camera in this list.
        tmpImgList.Images.Add(My.Resources.PtzCameraOn)
        tmpImgList.Images.Add(My.Resources.PtzCameraOff)
        tmpImgList.Images.Add(My.Resources.Alarm_On)
        tmpImgList.Images.Add(My.Resources.Alarm_Off)
        tmpImgList.Images.Add(My.Resources.Alarm_OK)
        tmpImgList.Images.Add(My.Resources.Connect)
        tmpImgList.Images.Add(My.Resources.ServerSecure)
        tmpImgList.Images.Add(My.Resources.GuardTour)

        Return tmpImgList
    End Function

    ''' <summary>
    ''' Entries come in pairs: position 2k is the normal image and 2k+1 its over image.
    ''' Directions run clockwise from up-left: UpL, Up, UpR, Right, DownR, Down, DownL and Left
    ''' take pairs 0 to 7. For example, Right is at 6 and 7 and Left at 14 and 15. The camera,
    ''' focus, zoom, shutter and preset pairs follow, taking positions 16 to 31. ptzCamera
    ''' stands alone at 32 with no over partner, so the pair rule stops there. Each call returns
    ''' a new list at the default 16 by 16 size.
    ''' </summary>
    Public Shared Function GetPtzImgList() As ImageList
        Dim tmpImgList As New ImageList
        ' Several of these resources feed other methods too. GetActionImg returns ptz_Up,
        ' ptz_Down, ptz_Left and ptz_Right for its arrow values, and GetImage returns ptz_Right
        ' and ptz_Right_over for RightArrow and RightArrow_Down. Those pictures match positions 2,
        ' 10, 14, 6 and 7 of this list.
        tmpImgList.Images.Add(My.Resources.ptz_UpL)
        tmpImgList.Images.Add(My.Resources.ptz_UpL_over)
        tmpImgList.Images.Add(My.Resources.ptz_Up)
        tmpImgList.Images.Add(My.Resources.ptz_Up_over)
        tmpImgList.Images.Add(My.Resources.ptz_Up_R)
        tmpImgList.Images.Add(My.Resources.ptz_Up_R_over)
        tmpImgList.Images.Add(My.Resources.ptz_Right)
        tmpImgList.Images.Add(My.Resources.ptz_Right_over)
        tmpImgList.Images.Add(My.Resources.ptz_DownR)
        tmpImgList.Images.Add(My.Resources.ptz_DownR_over)
        tmpImgList.Images.Add(My.Resources.ptz_Down)
        tmpImgList.Images.Add(My.Resources.ptz_Down_over)
        tmpImgList.Images.Add(My.Resources.ptz_DownL)
        tmpImgList.Images.Add(My.Resources.ptz_DownL_over)
        tmpImgList.Images.Add(My.Resources.ptz_Left)
        tmpImgList.Images.Add(My.Resources.ptz_Left_over)
        ' ptz_camera and ptz_camera_over at 16 and 17 are also what GetImage returns for
        ' PTZ_Camera and PTZ_Camera_Over. Further on, ptz_preset and ptz_preset_over at 30 and 31
        ' match GetImage's PTZ_Preset and PTZ_Preset_Over.
        tmpImgList.Images.Add(My.Resources.ptz_camera)
        tmpImgList.Images.Add(My.Resources.ptz_camera_over)
        ' Pair k has its normal image at 2k: focusFar is pair 9 at 18, focusNear pair 10 at 20,
        ' zoom in and out are pairs 11 and 12 at 22 and 24, shutterOpen and shutterClose are pairs
        ' 13 and 14 at 26 and 28, and preset is pair 15 at 30. Each over image is the next number.
        ' Far comes before near and open before close, so a caller stepping by 2 meets them in
        ' that order.
        tmpImgList.Images.Add(My.Resources.ptz_focusFar)
        tmpImgList.Images.Add(My.Resources.ptz_focusFar_over)
        tmpImgList.Images.Add(My.Resources.ptz_focusNear)
        tmpImgList.Images.Add(My.Resources.ptz_focusNear_over)
        tmpImgList.Images.Add(My.Resources.ptz_in)
        tmpImgList.Images.Add(My.Resources.ptz_in_over)
        tmpImgList.Images.Add(My.Resources.ptz_out)
        tmpImgList.Images.Add(My.Resources.ptz_out_over)
        tmpImgList.Images.Add(My.Resources.ptz_shutterOpen)
        tmpImgList.Images.Add(My.Resources.ptz_shutterOpen_over)
        tmpImgList.Images.Add(My.Resources.ptz_shutterClose)
        tmpImgList.Images.Add(My.Resources.ptz_shutterClose_over)
        tmpImgList.Images.Add(My.Resources.ptz_preset)
        tmpImgList.Images.Add(My.Resources.ptz_preset_over)
        tmpImgList.Images.Add(My.Resources.ptzCamera)

        Return tmpImgList
    End Function

    ''' <summary>
    ''' Index into both GetDarkImgList and the first ten entries of GetLightImgList, which share
    ''' this order. A new member needs an image at the matching position in both lists.
    ''' </summary>
    Public Enum DarkImageIndex
        ''' <summary>
        ''' Each member's value is its position, counted from 0, so CInt(DarkImageIndex.Folder) is
        ''' 3. That number picks Folder_Dark or Folder_White depending on which list the control
        ''' holds. Swapping a control's ImageList between the two lists changes the theme of every
        ''' icon without touching any stored index.
        ''' </summary>
        Camera
        Server
        UserGroup
        Folder
        PTZCamera
        Close
        Lock
        PTZCamera_Small
        ''' <summary>
        ''' BoxOutline at 8 is drawn with ZoomStop resources in both lists: ZoomStop_Dark in the
        ''' dark list and ZoomStop_White in the light list. GetImage serves the same two resources
        ''' for its ZoomStop_Dark and ZoomStop_White members.
        ''' </summary>
        BoxOutline
        About
    End Enum

    ''' <summary>
    ''' The first five members take 0 to 4. ArrowDown_Control is pinned to 100, and every later
    ''' member counts up from there: ArrowLeft_Control is 101 and Backsplash is 104. No member
    ''' has a value from 5 to 99. GetImage takes a plain Integer, so callers can pass raw
    ''' numbers. Inserting a member anywhere after ArrowDown_Control renumbers everything below
    ''' it, and any number a caller keeps then names a different image.
    ''' </summary>
    Public Enum GeneralImageList
        ''' <summary>
        ''' Alarm_Off is 0, which is also the default of an unset Integer or GeneralImageList
        ''' variable. GetImage called with an uninitialized index therefore returns the alarm_01
        ''' resource rather than Nothing.
        ''' </summary>
        Alarm_Off
        Alarm_OK
        Alarm_On
        Alarm_Pressed
        ''' <summary>
        ''' Alarm_White is 4, the last value before the empty range that ends at 99. GetImage gives
        ''' it the fixed Alarm_White resource, while Alarm_Pressed (3) is the one alarm member that
        ''' follows StyleSheetColor.
        ''' </summary>
        Alarm_White
        ''' <summary>
        ''' The explicit 100 fixes the numbering of every member that follows, whatever is added
        ''' or removed above it among the first five.
        ''' </summary>
        ArrowDown_Control = 100
        ''' <summary>
        ''' ArrowLeft_Control is 101. VB numbers each member without a value as the previous member
        ''' plus one, so values run on from the pinned 100 without gaps to the end of the enum.
        ''' </summary>
        ArrowLeft_Control
        ArrowRight_Control
        ArrowUP_Control
        Backsplash
        BigG
        BigLayout1
        BigLayout4
        BigLayout8
        BigLayout9
        BigLayout10
        BigLayout13_2
        BigLayout13
        BigLayout16
        BigLayout19
        BigLayout25
        BigLayout36
        Border0
        BrowseFolder
        BrowseFolder_Down
        BrowseFolder_Over
        ''' <summary>
        ''' Buzzer is 121, Buzzer_Down 122 and Buzzer_Over 123. In GetImage each reads a different
        ''' setting: Buzzer follows ImageDark, Buzzer_Down follows StyleSheetColor, and Buzzer_Over
        ''' is fixed.
        ''' </summary>
        Buzzer
        Buzzer_Down
        Buzzer_Over
        ''' <summary>
        ''' CameraBlue_Motion is 124 and opens the camera-state members. It is one of the eight
        ''' unselected states that GetImage collapses to Camera_Dark when ImageDark is True.
        ''' CameraTour_Blue and CameraTour_Grey, declared a few members later, are outside that
        ''' group and keep their own resources in both themes.
        ''' </summary>
        CameraBlue_Motion
        CameraGray
        CameraGray_Selected
        CameraGrayOff
        CameraGrayOff_Selected
        CameraGrayBlue
        CameraGrayBlue_Selected
        CameraNull
        CameraNullGrey
        CameraNull_Selected
        CameraRed_Blue
        CameraRed_Grey
        CameraTour_Blue
        CameraTour_Grey
        ChangeRecord
        ChangeRecord_off
        Config
        Control_Down
        Control_Down_Sel
        Control_In
        Control_In_Sel
        Control_Out
        Control_Out_Sel
        Control_Up
        Conrtol_Up_Sel
        Disk
        DiskSel
        DiskPress
        Door_Closed
        Door_Open
        Enter
        Enter_down
        Enter_Over
        EnterpriseView
        FacilityMapView
        FileSave
        Film
        FileOpen
        FileOpen_Down
        FileOpen_Over
        FolderClosed
        FolderOpen
        ''' <summary>
        ''' Icon0 is followed directly by Icon3, with no Icon1 or Icon2 member. A caller that builds
        ''' a value as Icon0 plus n gets the intended member only for n = 0; Icon0 + 1 is Icon3.
        ''' </summary>
        Icon0
        Icon3
        Icon4
        Icon5
        Icon6
        Icon7
        Icon8
        Icon9
        Icon10
        Icon11
        Icon12
        Icon13
        Icon14
        Icon15
        Key
        Layout
        LayoutView
        ''' <summary>
        ''' Lay1 through LayCustom_Down come in plain and _Down pairs, so each _Down member is its
        ''' plain member plus one; for example, Lay4_Down is Lay4 + 1. GetImage gives each plain
        ''' member and each _Down member its own resource.
        ''' </summary>
        Lay1
        Lay1_Down
        Lay4
        Lay4_Down
        Lay8
        Lay8_Down
        Lay9
        Lay9_Down
        Lay10
        Lay10_Down
        Lay13
        Lay13_Down
        Lay13_2
        Lay13_2_Down
        Lay16
        Lay16_Down
        Lay19
        Lay19_Down
        Lay25
        Lay25_Down
        Lay32
        Lay32_Down
        LayCustom
        LayCustom_Down
        Light0
        Lock
        Lock_blue
        MediaBorder
        Microphone
        Microphone_on
        Minimize
        Motion
        Motion_Down
        Motion_Over
        MotionIndicator_off
        MotionIndicator_on
        Mult_1x
        Mult_2x
        Mult_3x
        NextBtn
        NextFile
        NextFile_Down
        NextFile_Over
        NoSound
        NoSound_Grey
        NoSound_Blue
        ObjectZoom
        ObjectZoom_Down
        ObjectZoom_Over
        Panel
        Panorama
        Panorama_24
        Panorama_tb
        Panorama_tb_sel
        Panorama_Dark
        Panorama_Orange
        Pause
        Pause_Down
        People
        Play0
        Play1
        Play2
        Panel_Background
        Panel_Background_Sel
        PopOut
        PopOut_sel
        PrevBtn
        PrevFile
        PrevFile_Down
        PrevFile_Over
        Print
        PTZ_Camera
        PTZ_Camera_Disabled
        PTZ_Camera_Down
        PTZ_Camera_Over
        PTZ_DownL_Disabled
        PTZ_Down_Disabled
        PTZ_DownR_Disabled
        PTZ_FocusFar_Disabled
        PTZ_FocusNear_Disabled
        PTZ_In_Disabled
        PTZ_Left_Disabled
        PTZ_Out_Disabled
        PTZ_Preset
        PTZ_Preset_Down
        PTZ_Preset_Over
        PTZ_Right_Disabled
        PTZ_ShutterClose_Disabled
        PTZ_ShutterOpen_Disabled
        PTZ_Stop_Disabled
        PTZ_UpL_Disabled
        PTZ_Up_Disabled
        PTZ_UpR_Disabled
        PtzCameraOff_blue
        PtzCameraOff_grey
        PtzCameraOn_blue
        PtzCameraOn_grey
        PtzCameraOn_motion
        PtzCameraRecAlways_blue
        PtzCameraRecAlways_grey
        QuadView
        QuadView_24
        QuadView_Sel
        RemoveItem
        RecentHistory_Dark
        RecentHistory_White
        RecentHistorySmall_Dark
        RecentHistorySmall_White
        Restore
        Retrieve
        Retrieve_over
        RightArrow
        RightArrow_Down
        Save
        SaveCD
        SaveCDOver
        SaveCDPress
        Search
        Search_Cfg
        Search_Dark
        Search_Orange
        Search_White
        Search_Down
        Search_Light
        Search_Next
        Search2
        ElviVexLogo
        Previous_Dark
        Previous_Pressed
        Previous_White
        CreateClip_Dark
        CreateClip_Pressed
        CreateClip_White
        Bookmark_Dark
        Bookmark_Pressed
        Bookmark_White
        Download_Dark
        Download_Pressed
        Download_White
        Single_Mode
        Single_Mode_Down
        Single_Mode_Over
        SmallWindow_Blue
        SmallWindow_Blue_Down
        SmallWindow_Blue_Over
        SmallWindow_Grey
        SmallWindow_Grey_Down
        SmallWindow_Grey_Over
        Snapshot
        Snapshot24
        Sound
        Sound_Blue
        Sound_Grey
        StartHalf
        StopHalf
        MarkerStart
        MarkerStop
        Stop0
        Stop1
        Stop2
        StopButton
        StopButton_Down
        SynBackStep
        SynBackStepActive
        SynchPlayer
        SynFF
        SynFFActive
        SynGo
        SynGoActive
        SynPause
        SynPauseAcitve
        SynRev
        SynRevActive
        SynStep
        SynStepActive
        TapeOn
        Timeline
        Timeline_Down
        Timeline_Over
        ToolbarBorder
        Unlock
        Unlock_blue
        WideScreen6x3_18
        WideScreen6x3_18_Down
        WideScreen8x3_24
        WideScreen8x3_24_Down
        ZoomIn
        ZoomIn_Player
        ZoomIn_Player_Down
        ZoomIn_Player_Over
        ZoomIn_Over
        ZoomIn_Round
        ZoomIn_Round_Down
        ZoomIn_Round_Over
        ZoomOut
        ZoomOut_Player
        ZoomOut_Player_Down
        ZoomOut_Player_Over
        ZoomOut_Over
        ZoomOut_Round
        ZoomOut_Round_Down
        ZoomOut_Round_Over
        NoPhoto
        LowBandWidthPlaybackStreaming
        OnePlayer
        OnePlayer_dark
        TwoPlayers
        TwoPlayers_dark
        PANEL_Fill
        PANEL_Left
        PANEL_Right
        BTN_Play
        BTN_Play_BackgroundImage
        BTN_Stop
        BTN_Stop_BackgroundImage
        BTN_Pause
        BTN_Pause_BackgroundImage
        BTN_Mute_On
        BTN_Mute_On_BackgroundImage
        BTN_Mute_Off
        BTN_Mute_Off_BackgroundImage
        BTN_Thumb_Blue
        TRACK_Thumb
        movie_track_back
        sound_track_back
        menu_back
        BTN_FF
        BTN_FF_BackgroundImage
        BTN_FB
        BTN_FB_BackgroundImage
        BTN_STF
        BTN_STF_BackgroundImage
        BTN_STB
        BTN_STB_BackgroundImage
        BTN_Clip
        BTN_Clip_BackgroundImage
        BTN_Download
        BTN_Download_BackgroundImage
        BTN_Zoom
        BTN_Zoom_BackgroundImage
        BTN_ObjectSearch
        BTN_ObjectSearch_BackgroundImage
        BTN_SearchNext
        BTN_SearchNext_BackgroundImage
        BTN_SearchConfig
        BTN_SearchConfig_BackgroundImage
        BTN_PrevFile
        BTN_PrevFile_BackgroundImage
        BTN_NextFile
        BTN_NextFile_BackgroundImage
        BTN_ThumbNailPrevUp
        BTN_ThumbNailPrevDown
        BTN_ThumbNailNextUp
        BTN_ThumbNailNextDown
        Trimmers_Type1
        Trimmers_Type2
        Trimmers_Type3
        Trimmers_Type4
        ''' <summary>
        ''' Door_Locked is declared far below Door_Closed and Door_Open, so its value is not next to
        ''' theirs. GetImage matches by name and gives it the doorLocked resource.
        ''' </summary>
        Door_Locked
        Expand_Dark
        ExpandSmall_Dark
        ExpandSmall_Orange
        ExpandSmall_White
        Collapse_Dark
        PopOut_Dark
        PopOut_White
        PopOut_Pressed
        MicrophoneOn_Dark
        MicrophoneOff_Dark
        PopOutSmall_Dark
        PopOutSmall_White
        Add_Dark
        Add_DarkOrange
        Add_Orange
        Up_Dark
        Up_Pressed
        Up_White
        UpLeft_Dark
        UpLeft_Pressed
        UpLeft_White
        UpRight_Dark
        UpRight_Pressed
        UpRight_White
        Down_Dark
        Down_Pressed
        Down_White
        DownLeft_Dark
        DownLeft_Pressed
        DownLeft_White
        DownRight_Dark
        DownRight_Pressed
        DownRight_White
        FarLeft_Dark
        FarLeft_Orange
        FarLeft_White
        Left_Dark
        Left_Pressed
        Left_White
        FarRight_Dark
        FarRight_Orange
        FarRight_White
        Right_Dark
        Right_Pressed
        Right_White
        ZoomIn_Dark
        ZoomIn_Pressed
        ZoomIn_White
        ZoomOut_Dark
        ZoomOut_Pressed
        ZoomOut_White
        ZoomStop_Dark
        ZoomStop_Orange
        ZoomStop_White
        AlarmBell_Dark
        AlarmBell_Orange
        AlarmBell_White
        PtzCamera_Dark
        PtzCamera_Orange
        PtzCamera_White
        PtzCameraSmall_Dark
        PtzCameraSmall_Orange
        PtzCameraSmall_White
        AudioOn_Dark
        AudioOn_Pressed
        AudioOn_White
        AudioOnSmall_Dark
        AudioOnSmall_White
        AudioOff_Dark
        AudioOff_Pressed
        AudioOff_White
        FocusNear_Dark
        FocusNear_Pressed
        FocusNear_White
        FocusFar_Dark
        FocusFar_Pressed
        FocusFar_White
        ShutterClose_Dark
        ShutterClose_Pressed
        ShutterClose_White
        ShutterOpen_Dark
        ShutterOpen_Pressed
        ShutterOpen_White
        ''' <summary>
        ''' Layout1_Dark through LayoutAuto_Dark form a block of 14. Thirteen _Pressed members
        ''' follow, since there is no LayoutAuto_Pressed, and then 14 _White members. So
        ''' Layout1_Pressed is Layout1_Dark + 14, and Layout1_White is Layout1_Pressed + 13.
        ''' Layout2's three variants are declared much later, so no single offset links a layout's
        ''' variants across the blocks.
        ''' </summary>
        Layout1_Dark
        Layout4_Dark
        Layout8_Dark
        Layout9_Dark
        Layout10_Dark
        Layout13_Dark
        Layout13_2_Dark
        Layout16_Dark
        Layout19_Dark
        Layout25_Dark
        Layout36_Dark
        Layout18Wide_Dark
        Layout24Wide_Dark
        LayoutAuto_Dark
        Layout1_Pressed
        Layout4_Pressed
        Layout8_Pressed
        Layout9_Pressed
        Layout10_Pressed
        Layout13_Pressed
        Layout13_2_Pressed
        Layout16_Pressed
        Layout19_Pressed
        Layout25_Pressed
        Layout36_Pressed
        Layout18Wide_Pressed
        Layout24Wide_Pressed
        Layout1_White
        Layout4_White
        Layout8_White
        Layout9_White
        Layout10_White
        Layout13_White
        Layout13_2_White
        Layout16_White
        Layout19_White
        Layout25_White
        Layout36_White
        Layout18Wide_White
        Layout24Wide_White
        LayoutAuto_White
        Pause_Dark
        Play_Dark
        About_Dark
        About_Pressed
        About_White
        InfoSmall_Dark
        InfoSmall_White
        Help_Dark
        Help_Pressed
        Help_White
        LicenseAgreement_Dark
        LicenseAgreement_Pressed
        LicenseAgreement_White
        SupportRemote_Dark
        SupportRemote_Pressed
        SupportRemote_White
        SupportOnline_Dark
        SupportOnline_Pressed
        SupportOnline_White
        IPAddress_Dark
        IPAddress_Pressed
        IPAddress_White
        AccessView_Dark
        AccessView_Pressed
        AccessView_White
        Snapshot_Dark
        Snapshot_Pressed
        Snapshot_White
        Timeline_Dark
        Timeline_Pressed
        Timeline_White
        Go_Dark
        Go_Pressed
        Go_White
        Logout_Dark
        Logout_Pressed
        Logout_White
        Close_Dark
        Close_Pressed
        Close_White
        CloseSmall_Dark
        CloseSmall_White
        Lock_Dark
        Lock_Pressed
        Lock_White
        Unlock_Dark
        Unlock_White
        LockSmall_Dark
        LockSmall_White
        UnlockSmall_Dark
        UnlockSmall_White
        Refresh_Dark
        Refresh_Pressed
        Refresh_White
        Save_Dark
        Save_Pressed
        Save_White
        Load_Dark
        Load_Pressed
        Load_White
        Edit_Dark
        Edit_Pressed
        Edit_White
        Settings_Dark
        Settings_Pressed
        Settings_White
        ''' <summary>
        ''' PlaybackPlay_Dark opens a block of seven _Dark members. The _White and _Pressed blocks
        ''' that follow hold six members each, list FastForward before Rewind, and have no Stop
        ''' member. The value of a _Dark member plus a fixed offset therefore does not give its
        ''' _White or _Pressed partner.
        ''' </summary>
        PlaybackPlay_Dark
        PlaybackPause_Dark
        PlaybackStop_Dark
        PlaybackRewind_Dark
        PlaybackStepBack_Dark
        PlaybackStepForward_Dark
        PlaybackFastForward_Dark
        PlaybackPlay_White
        PlaybackPause_White
        PlaybackFastForward_White
        PlaybackRewind_White
        PlaybackStepBack_White
        PlaybackStepForward_White
        PlaybackPlay_Pressed
        PlaybackPause_Pressed
        PlaybackFastForward_Pressed
        PlaybackRewind_Pressed
        PlaybackStepBack_Pressed
        PlaybackStepForward_Pressed
        Groups_Dark
        Users_Dark
        UsersGroups_Dark
        UsersGroups_Pressed
        UsersGroups_White
        Server_Dark
        Server_Pressed
        Server_White
        Camera_Dark
        Camera_Pressed
        Camera_White
        CameraEdit_Dark
        LiveVideo_Dark
        LiveVideo_Pressed
        LiveVideo_White
        Disable_Dark
        Disable_Pressed
        Disable_White
        Folder_White
        Motion_Dark
        Motion_Pressed
        Motion_White
        Tools_Dark
        Tools_Pressed
        Tools_White
        FacilityMap_Dark
        FacilityMap_Pressed
        FacilityMap_White
        Workstation_White
        Events_White
        Workstation_Dark
        Folder_Dark
        Events_Dark
        ImageSizeNormal_Dark
        ImageSizeNormal_Pressed
        ImageSizeNormal_White
        ImageSizeStretched_Dark
        ImageSizeStretched_Pressed
        ImageSizeStretched_White
        ImageSize1x_Dark
        ImageSize1x_Pressed
        ImageSize1x_White
        ImageSize2x_Dark
        ImageSize2x_Pressed
        ImageSize2x_White
        ImageSize3x_Dark
        ImageSize3x_Pressed
        ImageSize3x_White
        LicensePlate_Dark
        LicensePlate_Pressed
        LicensePlate_White
        DoorOpen_Dark
        Door_Dark
        Door_Pressed
        Door_White
        DoorLocked_Dark
        DoorLocked_Pressed
        DoorLocked_White
        DoorUnlocked_Dark
        DoorUnlocked_Pressed
        DoorUnlocked_White
        PreviousMap_Dark
        PreviousMap_Pressed
        PreviousMap_White
        GuardTour_Dark
        GuardTour_Pressed
        GuardTour_White
        Report_Dark
        Report_Pressed
        Report_White
        EventViewer_Dark
        EventViewer_Pressed
        EventViewer_White
        SystemLog_Dark
        SystemLog_Pressed
        SystemLog_White
        Views_Dark
        Views_Pressed
        Views_White
        Statistics_Dark
        Statistics_Pressed
        Statistics_White
        CameraRange_Dark
        CameraRange_Pressed
        CameraRange_White
        FolderSmall_White
        ToolsSmall_White
        FacilityMapSmall_White
        WorkstationSmall_White
        EventsSmall_White
        HelpSmall_White
        FolderSmall_Dark
        ToolsSmall_Dark
        FacilityMapSmall_Dark
        WorkstationSmall_Dark
        EventsSmall_Dark
        HelpSmall_Dark
        FolderSmall_Pressed
        ToolsSmall_Pressed
        FacilityMapSmall_Pressed
        WorkstationSmall_Pressed
        EventsSmall_Orange
        HelpSmall_Pressed
        Rules_Dark
        Rules_Pressed
        Rules_White
        MapCaption_Dark
        MapCaption_Pressed
        MapCaption_White
        LaneViewer_Dark
        LaneViewer_Pressed
        LaneViewer_White
        AutoFit_Dark
        AutoFit_Pressed
        AutoFit_White
        PlayRecordedSmall_Dark
        PlayRecordedSmall_Pressed
        PlayRecordedSmall_White
        PopOutSmall_Black
        NoCamera_Dark
        Map_Door_Opened
        Map_Door_Closed
        Map_Door_Locked
        CyclePTZ_Dark
        CyclePTZ_Pressed
        CyclePTZ_White
        CyclePTZStop_Dark
        CyclePTZStop_Pressed
        CyclePTZStop_White
        AddPTZPreset_Dark
        AddPTZPreset_Pressed
        AddPTZPreset_White
        DeletePTZPreset_Dark
        DeletePTZPreset_Pressed
        DeletePTZPreset_White
        AudioMicOn_Dark
        AudioMicOff_Dark
        Layout2_Dark
        Layout2_Pressed
        Layout2_White
        TimelinePreview_Dark
        TimelinePreview_Pressed
        TimelinePreview_White
        Alarm_Map_Off
        Camera_Map_Fixed
        Camera_Map_PTZ
        Camera_Map_360
        ''' <summary>
        ''' Minimize2, Restore2 and Close2 each return their own resource, separate from Minimize,
        ''' Restore and the Close_ variants, so the two sets of window buttons can look different.
        ''' </summary>
        Minimize2
        Restore2
        Close2
        ''' <summary>
        ''' The SmartSearch members are declared Dark, White, Pressed, while most families put
        ''' Pressed in the middle. Only the numeric values depend on this order. GetImage matches by
        ''' name.
        ''' </summary>
        SmartSearch_Dark
        SmartSearch_White
        SmartSearch_Pressed
        PointOfSale_Dark
        PointOfSale_White
        PointOfSale_Pressed
    End Enum

    ''' <summary>
    ''' Names for the images of the plate-search panel. Each value is the GeneralImageList
    ''' member of the same image, so GetImage serves them as they are.
    ''' </summary>
    Public Enum eImageID
        ''' <summary>
        ''' Each member copies its value from GeneralImageList, so a renumbering there moves these
        ''' values on the next build and they stay in step. Converting an enum to Integer widens, so
        ''' a member can be passed to GetImage without a cast. GO lands on Go_White's case.
        ''' </summary>
        GO = GeneralImageList.Go_White
        CLOSE_ICON = GeneralImageList.Close_White
        MINIMIZE = GeneralImageList.Minimize
        OPEN = GeneralImageList.FileOpen
        ''' <summary>
        ''' BACK resolves to the menu_back resource in GetImage. OPEN picks FileOpen, which returns
        ''' sPlayer5. CLOSE_ICON and MINIMIZE return Close_White and Minimize.
        ''' </summary>
        BACK = GeneralImageList.menu_back
    End Enum

    ''' <summary>
    ''' tmp(12) declares an upper bound of 12, not a length, so the array has 13 entries, 0 to
    ''' 12. Several names end with a space. GetActionIndex trims its input, so those spaces do
    ''' not stop a match there.
    ''' </summary>
    Public Shared Function GetActionImgNames() As String()
        Dim tmp(12) As String
        tmp(0) = "1 Camera Layout "
        tmp(1) = "4 Camera Layout "
        tmp(2) = "6 Camera Layout "
        tmp(3) = "9 Camera Layout "
        tmp(4) = "10 Camera Layout "
        tmp(5) = "13 Camera Layout "
        tmp(6) = "13-2 Camera Layout "
        ' tmp(7), "Up Arrow ", maps through GetActionIndex to imgIndex.UpArrow, which is 9, not 7.
        ' Array positions 0 to 6 equal their imgIndex values, but positions 7 to 12 become 9 to
        ' 14. A caller must pass a name through GetActionIndex rather than use its position in
        ' this array.
        tmp(7) = "Up Arrow "
        tmp(8) = "Down Arrow"
        tmp(9) = "Left Arrow"
        tmp(10) = "Right Arrow"
        tmp(11) = "Zoom In"
        tmp(12) = "Zoom Out"
        ' The array offers 13 of the 16 names GetActionIndex accepts. "2 Camera Layout", "16
        ' Camera Layout" and "25 Camera Layout" are matched there but are not listed here.
        Return tmp
    End Function

    ''' <summary>
    ''' Turns the display text of an action into an imgIndex value that GetActionImg accepts.
    ''' strIn must not be Nothing, since Trim on Nothing throws a NullReferenceException. Text
    ''' that matches no case returns 0. That is the same value as Layout1, so unknown text and
    ''' "1 Camera Layout" give the same result and cannot be told apart by the caller.
    ''' </summary>
    Public Shared Function GetActionIndex(ByVal strIn As String) As Integer
        ' tmp starts at 0 and keeps that value when no Case matches. The method never signals an
        ' unknown name in any other way.
        Dim tmp As Integer = 0
        ' Trimming first lets the padded names from GetActionImgNames match these cases. For
        ' example, "1 Camera Layout " arrives with a trailing space.
        Select Case strIn.Trim
            ' Select Case on strings compares with =. Under Option Compare Binary, the VB default,
            ' that comparison is case-sensitive, so "1 camera layout" matches nothing and yields
            ' 0. Trim removes only leading and trailing white space, so "1  Camera Layout" with a
            ' doubled inner space also fails.
            Case "1 Camera Layout" : tmp = imgIndex.Layout1
            ' Each case assigns an enum value, not its position in this Select. "2 Camera Layout"
            ' therefore yields imgIndex.Layout2, which is 17, the last imgIndex value, even though
            ' it is the second case listed.
            Case "2 Camera Layout" : tmp = imgIndex.Layout2
            Case "4 Camera Layout" : tmp = imgIndex.Layout4
            Case "6 Camera Layout" : tmp = imgIndex.Layout6
            Case "9 Camera Layout" : tmp = imgIndex.Layout9
            Case "10 Camera Layout" : tmp = imgIndex.Layout10
            Case "13 Camera Layout" : tmp = imgIndex.Layout13
            Case "13-2 Camera Layout" : tmp = imgIndex.Layout13_2
            ' "16 Camera Layout" yields 7 and "25 Camera Layout" yields 8. GetActionImg turns
            ' those into lay16 and lay25.
            Case "16 Camera Layout" : tmp = imgIndex.Layout16
            Case "25 Camera Layout" : tmp = imgIndex.Layout25
            Case "Up Arrow" : tmp = imgIndex.UpArrow
            Case "Down Arrow" : tmp = imgIndex.DownArrow
            Case "Left Arrow" : tmp = imgIndex.LeftArrow
            Case "Right Arrow" : tmp = imgIndex.RightArrow
            Case "Zoom Out" : tmp = imgIndex.ZoomOut
            ' "Zoom In" yields 13 and "Zoom Out" 14. For example, GetActionIndex("Zoom In ") trims
            ' its input to "Zoom In", sets tmp to 13, and GetActionImg(13) then returns the ZoomIn
            ' resource.
            Case "Zoom In" : tmp = imgIndex.ZoomIn
        End Select
        Return tmp
    End Function

    ''' <summary>
    ''' Values are declaration positions. Layout1 through ZoomOut are 0 to 14, then Layout36 is
    ''' 15, Layout19 is 16 and Layout2 is 17. These numbers are what GetActionIndex returns and
    ''' what GetActionImg matches. Reordering or inserting a member changes the meaning of any
    ''' number already handed out.
    ''' </summary>
    Public Enum imgIndex
        Layout1
        Layout4
        Layout6
        Layout9
        Layout10
        Layout13
        Layout13_2
        Layout16
        Layout25
        UpArrow
        DownArrow
        LeftArrow
        RightArrow
        ZoomIn
        ZoomOut
        ''' <summary>
        ''' Layout36 is 15 and Layout19 is 16. GetActionIndex has no case that returns either value,
        ''' so they reach GetActionImg only from callers that pass the enum directly.
        ''' </summary>
        Layout36
        Layout19
        Layout2
    End Enum
    ''' <summary>
    ''' Takes an Integer so the result of GetActionIndex can be passed straight in. Cases match
    ''' by enum value, so their order here does not matter. Any number outside 0 to 17 returns
    ''' Nothing. The images ignore ImageDark and StyleSheetColor.
    ''' </summary>
    Public Shared Function GetActionImg(ByVal iIndex As Integer) As Image
        ' Cases assign tmp. A number with no assigning case leaves it at Nothing, and that is what
        ' the method returns.
        Dim tmp As Image = Nothing
        Select Case iIndex
            ' Several layouts share resources with GetImage: lay1 here is GetImage's Lay1 image.
            ' layout4, layout6, lay9, lay10, lay13, lay13_2, lay16, lay19 and lay25 likewise match
            ' GetImage's Lay4, Lay8, Lay9, Lay10, Lay13, Lay13_2, Lay16, Lay19 and Lay25. Layout6
            ' here pairs with Lay8 there.
            Case imgIndex.Layout1 : tmp = My.Resources.lay1
            Case imgIndex.Layout2 '17
            Case imgIndex.Layout4 : tmp = My.Resources.layout4
            Case imgIndex.Layout6 : tmp = My.Resources.layout6
            Case imgIndex.Layout9 : tmp = My.Resources.lay9
            Case imgIndex.Layout10 : tmp = My.Resources.lay10
            Case imgIndex.Layout13 : tmp = My.Resources.lay13
            Case imgIndex.Layout13_2 : tmp = My.Resources.lay13_2
            Case imgIndex.Layout16 : tmp = My.Resources.lay16
            Case imgIndex.Layout19 : tmp = My.Resources.lay19
            Case imgIndex.Layout25 : tmp = My.Resources.lay25
            Case imgIndex.UpArrow : tmp = My.Resources.ptz_Up
            Case imgIndex.RightArrow : tmp = My.Resources.ptz_Right
            Case imgIndex.LeftArrow : tmp = My.Resources.ptz_Left
            Case imgIndex.DownArrow : tmp = My.Resources.ptz_Down
            ' ZoomIn and ZoomOut here return the same resources as GetImage's ZoomIn_Player and
            ' ZoomOut_Player. GetImage's own ZoomIn and ZoomOut members return different
            ' resources, ptz_in2 and ptz_out2.
            Case imgIndex.ZoomIn : tmp = My.Resources.ZoomIn
            Case imgIndex.ZoomOut : tmp = My.Resources.ZoomOut
            Case imgIndex.Layout36 : tmp = My.Resources.lay36
        End Select
        Return tmp
    End Function

    ''' <summary>
    ''' The declaration order is not clockwise. Top is 0, TopLeft 1, TopRight 2, Right 3, Left
    ''' 4, BottomLeft 5, Bottom 6 and BottomRight 7. GetFrameImage matches by name, so the order
    ''' does not matter there. Any caller that loops over or stores the numbers depends on these
    ''' exact values.
    ''' </summary>
    Public Enum FramePositions
        ''' <summary>
        ''' Top is 0, the default of an unset FramePositions variable, so GetFrameImage called with
        ''' an uninitialized value returns Frame_Top.
        ''' </summary>
        Top
        TopLeft
        TopRight
        Right
        Left
        BottomLeft
        Bottom
        BottomRight
    End Enum

    ''' <summary>
    ''' Maps iViCameraAuxEnum codes 1 to 7 to a pair of icons each. Any other value, including 0
    ''' and negatives, takes the A_ pair in Case Else. Over and Down both return the White
    ''' image, and Normal and Small both return the Dark image. A ButtonState number outside the
    ''' four members matches no inner branch and returns Nothing, even when the code is handled.
    ''' The result ignores ImageDark and StyleSheetColor.
    ''' </summary>
    Public Shared Function GetAuxImage(ByVal iViCameraAuxEnum As Int32, ByVal iState As ButtonState) As Image
        ' tmp starts as Nothing. Every outer case, Case Else included, replaces it only when
        ' iState matches one of its inner cases.
        Dim tmp As Image = Nothing
        Select Case iViCameraAuxEnum
            ' For example, GetAuxImage(2, ButtonState.Down) takes this case and returns AF_White,
            ' and GetAuxImage(2, ButtonState.Small) returns AF_Dark.
            Case 2
                Select Case iState
                    Case ButtonState.Over, ButtonState.Down : tmp = My.Resources.AF_White
                    Case ButtonState.Normal, ButtonState.Small : tmp = My.Resources.AF_Dark
                End Select
            Case 3
                Select Case iState
                    Case ButtonState.Over, ButtonState.Down : tmp = My.Resources.AI_White
                    Case ButtonState.Normal, ButtonState.Small : tmp = My.Resources.AI_Dark
                End Select
            ' Code 1 is listed after 2 and 3. VB checks Case clauses in order and stops at the
            ' first match, but each clause here holds one distinct constant, so the order changes
            ' no result.
            Case 1
                Select Case iState
                    Case ButtonState.Over, ButtonState.Down : tmp = My.Resources.DN_White
                    Case ButtonState.Normal, ButtonState.Small : tmp = My.Resources.DN_Dark
                End Select
            Case 6
                Select Case iState
                    Case ButtonState.Over, ButtonState.Down : tmp = My.Resources.H_White
                    Case ButtonState.Normal, ButtonState.Small : tmp = My.Resources.H_Dark
                End Select
            Case 7
                Select Case iState
                    Case ButtonState.Over, ButtonState.Down : tmp = My.Resources.L_White
                    Case ButtonState.Normal, ButtonState.Small : tmp = My.Resources.L_Dark
                End Select
            Case 4
                Select Case iState
                    Case ButtonState.Over, ButtonState.Down : tmp = My.Resources.WB_White
                    Case ButtonState.Normal, ButtonState.Small : tmp = My.Resources.WB_Dark
                End Select
            Case 5
                Select Case iState
                    Case ButtonState.Over, ButtonState.Down : tmp = My.Resources.W_White
                    Case ButtonState.Normal, ButtonState.Small : tmp = My.Resources.W_Dark
                End Select

            ' This is also the result for every code without its own case, so an unknown code
            ' still shows an icon, not Nothing.
            Case Else
                ' For example, GetAuxImage(0, ButtonState.Normal) and GetAuxImage(8,
                ' ButtonState.Normal) both land here and return A_Dark.
                Select Case iState
                    Case ButtonState.Over, ButtonState.Down : tmp = My.Resources.A_White
                    Case ButtonState.Normal, ButtonState.Small : tmp = My.Resources.A_Dark
                End Select

        End Select
        Return tmp
    End Function


    ''' <summary>
    ''' Resolves a GeneralImageList value, passed as an Integer, in three passes. The first pass
    ''' runs only while ImageDark is True and returns at once for the camera-state icons, the
    ''' three view icons and Buzzer. The second pass returns light variants of the view icons
    ''' and Buzzer. With ImageDark True those members have already returned, so in practice this
    ''' pass acts only in the light theme. The third pass covers everything else and reads
    ''' StyleSheetColor for _Pressed members. A number with no case, including any integer from
    ''' 5 to 99, leaves tmp as Nothing, so callers must handle a Nothing result.
    ''' </summary>
    Public Shared Function GetImage(ByVal iImageIndex As Integer) As Image
        Dim tmp As Image = Nothing
        ' ImageDark and StyleSheetColor are read on every call and nothing is cached. After a
        ' theme or accent change, only images fetched afterwards change. An image already
        ' assigned to a control keeps its old look until the caller fetches it again.
        If ImageDark Then
            ' The case values are GeneralImageList constants compared with an Integer. Enum to
            ' Integer is a widening conversion, so no cast is needed, and a raw number such as 125
            ' matches GeneralImageList.CameraGray.
            Select Case iImageIndex
                ' In the dark theme, every unselected camera state collapses to the single
                ' Camera_Dark icon: gray, off, blue, motion, null and red. The state therefore
                ' cannot be read from the icon in this theme. The separate per-state resources
                ' further down are reached only when ImageDark is False.
                Case GeneralImageList.CameraBlue_Motion, GeneralImageList.CameraGray, _
                GeneralImageList.CameraGrayOff, GeneralImageList.CameraGrayBlue, _
                GeneralImageList.CameraNull, GeneralImageList.CameraNullGrey, _
                GeneralImageList.CameraRed_Blue, GeneralImageList.CameraRed_Grey
                    ' For example, GetImage(125) with ImageDark True returns here with
                    ' Camera_Dark. With ImageDark False, the same call passes both earlier Selects
                    ' and returns cameraGrey from the last one.
                    Return My.Resources.Camera_Dark
                ' Selected camera states also share one icon in the dark theme, Camera_Light.
                ' The only difference is selected versus unselected.
                Case GeneralImageList.CameraGray_Selected, GeneralImageList.CameraGrayOff_Selected, _
                GeneralImageList.CameraGrayBlue_Selected, GeneralImageList.CameraNull_Selected : Return My.Resources.Camera_Light
                ' These four members always return here in the dark theme. That is why the
                ' Select below can return their light variants without testing ImageDark
                ' again.
                Case GeneralImageList.FacilityMapView : Return My.Resources.FM_Dark
                Case GeneralImageList.LayoutView : Return My.Resources.Layout_Dark
                Case GeneralImageList.EnterpriseView : Return My.Resources.Enterprise_Dark
                Case GeneralImageList.Buzzer : Return My.Resources.Buzzer_Dark
            End Select
        End If
        ' For these four members this Select is reached only with ImageDark False, so it hands
        ' back the light versions. Every case here uses Return, so the later Select is never
        ' evaluated for them.
        Select Case iImageIndex
            Case GeneralImageList.FacilityMapView
                Return My.Resources.FM_Light

            Case GeneralImageList.LayoutView
                Return My.Resources.Layout_Light

            Case GeneralImageList.EnterpriseView
                Return My.Resources.Enterprise_Light

            ' In the light theme the plain Buzzer icon is Buzzer_White, the same resource as
            ' Buzzer_Over. The two states look the same there.
            Case GeneralImageList.Buzzer
                Return My.Resources.Buzzer_White
        End Select
        ' Most pairs here follow one naming rule. _Dark and _White members return a fixed
        ' resource whatever ImageDark is, so the caller picks the variant that suits the
        ' theme. _Pressed members take their resource from StyleSheetColor. Only the
        ' camera-state icons, the three view icons and Buzzer switch automatically with
        ' ImageDark, in the passes above.
        Select Case iImageIndex
            ' The Alarm_Off member returns the alarm_01 resource. The resource actually named
            ' Alarm_Off is returned for Alarm_Map_Off. The two members give different images
            ' despite the shared wording.
            Case GeneralImageList.Alarm_Off : tmp = My.Resources.alarm_01
            Case GeneralImageList.Alarm_Map_Off : tmp = My.Resources.Alarm_Off
            ' Alarm_OK and Alarm_On return resources of the same names. GetNewMainImgList puts
            ' those resources at 73 and 71 for PanicAlarmOK and PanicAlarmOn, so the two routes
            ' draw the same alarm icons.
            Case GeneralImageList.Alarm_OK : tmp = My.Resources.Alarm_OK
            Case GeneralImageList.Alarm_On : tmp = My.Resources.Alarm_On
            ' This is the pattern for every _Pressed case: one resource per StyleColor member.
            ' StyleColor has exactly Orange, Green and Blue, so any value assigned through the
            ' enum gets a branch. A number outside 0 to 2 forced into StyleSheetColor matches
            ' no branch, and the call returns Nothing. A fourth accent color needs a new
            ' branch in every one of these blocks.
            Case GeneralImageList.Alarm_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Alarm_Orange
                    Case StyleColor.Green : tmp = My.Resources.Alarm_Green
                    Case StyleColor.Blue : tmp = My.Resources.Alarm_Blue
                End Select
            ' Backsplash is 104 and returns a fixed resource whatever the theme or accent.
            Case GeneralImageList.Backsplash : tmp = My.Resources.Backsplash
            Case GeneralImageList.Alarm_White : tmp = My.Resources.Alarm_White
            ' The four arrow-control members, 100 to 103, name resources that begin with a
            ' lowercase letter. VB binds names without regard to case, so these spellings need not
            ' match the resource names letter for letter.
            Case GeneralImageList.ArrowDown_Control : tmp = My.Resources.arrowDown_Control
            Case GeneralImageList.ArrowLeft_Control : tmp = My.Resources.arrowLeft_Control
            Case GeneralImageList.ArrowRight_Control : tmp = My.Resources.arrowRight_Control
            Case GeneralImageList.ArrowUP_Control : tmp = My.Resources.arrowup_Control
            ' BigG returns bigG_resized. The BigLayout members from 106 to 116 follow, and none of
            ' them reads ImageDark or StyleSheetColor.
            Case GeneralImageList.BigG : tmp = My.Resources.bigG_resized
            Case GeneralImageList.BigLayout1 : tmp = My.Resources.BigLayout1
            Case GeneralImageList.BigLayout4 : tmp = My.Resources.BigLayout4
            Case GeneralImageList.BigLayout8 : tmp = My.Resources.BigLayout8
            Case GeneralImageList.BigLayout9 : tmp = My.Resources.BigLayout9
            Case GeneralImageList.BigLayout10 : tmp = My.Resources.BigLayout10
            Case GeneralImageList.BigLayout13 : tmp = My.Resources.BigLayout13
            Case GeneralImageList.BigLayout13_2 : tmp = My.Resources.BigLayout13_2
            Case GeneralImageList.BigLayout16 : tmp = My.Resources.BigLayout16
            Case GeneralImageList.BigLayout19 : tmp = My.Resources.BigLayout19
            Case GeneralImageList.BigLayout25 : tmp = My.Resources.BigLayout25
            Case GeneralImageList.BigLayout36 : tmp = My.Resources.BigLayout39
            ' Border0 is 117. The BrowseFolder trio from 118 to 120 uses browseFolder,
            ' browsefolderd and browseFoldero, the same plain, d and o suffix scheme that the
            ' sPlayer, next and prev resources below follow.
            Case GeneralImageList.Border0 : tmp = My.Resources.Border0
            Case GeneralImageList.BrowseFolder : tmp = My.Resources.browseFolder
            Case GeneralImageList.BrowseFolder_Down : tmp = My.Resources.browsefolderd
            Case GeneralImageList.BrowseFolder_Over : tmp = My.Resources.browseFoldero
            ' Buzzer_Down is the pressed state and follows the accent color like the _Pressed
            ' members.
            Case GeneralImageList.Buzzer_Down
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Buzzer_Orange
                    Case StyleColor.Green : tmp = My.Resources.Buzzer_Green
                    Case StyleColor.Blue : tmp = My.Resources.Buzzer_Blue
                End Select
            ' Buzzer_Over is the same Buzzer_White resource the light theme uses for plain
            ' Buzzer.
            Case GeneralImageList.Buzzer_Over : tmp = My.Resources.Buzzer_White
            ' For the eight camera states in the dark pass and the four _Selected states, these
            ' cases are reached only when ImageDark is False, because the dark pass returns first.
            ' They are therefore the light-theme images of those states.
            Case GeneralImageList.CameraBlue_Motion : tmp = My.Resources.cameraBlue_motion
            Case GeneralImageList.CameraGray : tmp = My.Resources.cameraGrey
            ' In the light theme each selected camera state has its own resource.
            ' CameraGray_Selected gives CameraGreen_Blue, the image GetNewMainImgList uses for
            ' CameraBlue at 68. CameraGrayBlue_Selected gives cameraBlue_Blue,
            ' CameraGrayOff_Selected cameraOff_blue and CameraNull_Selected CameraNull_Blue.
            Case GeneralImageList.CameraGray_Selected : tmp = My.Resources.CameraGreen_Blue
            Case GeneralImageList.CameraGrayBlue : tmp = My.Resources.cameraBlue
            Case GeneralImageList.CameraGrayBlue_Selected : tmp = My.Resources.cameraBlue_Blue
            Case GeneralImageList.CameraGrayOff : tmp = My.Resources.cameraGreyOff
            Case GeneralImageList.CameraGrayOff_Selected : tmp = My.Resources.cameraOff_blue
            Case GeneralImageList.CameraNull : tmp = My.Resources.cameraNull
            Case GeneralImageList.CameraNull_Selected : tmp = My.Resources.CameraNull_Blue
            Case GeneralImageList.CameraNullGrey : tmp = My.Resources.cameraNullGrey
            Case GeneralImageList.CameraRed_Blue : tmp = My.Resources.cameraRed_blue1
            Case GeneralImageList.CameraRed_Grey : tmp = My.Resources.cameraRed_grey1
            ' CameraTour_Blue and CameraTour_Grey are not in the dark pass, so they return these
            ' resources whatever ImageDark holds.
            Case GeneralImageList.CameraTour_Blue : tmp = My.Resources.CameraTour_Blue
            Case GeneralImageList.CameraTour_Grey : tmp = My.Resources.CameraTour_Grey
            ' ChangeRecord and ChangeRecord_off return RecordingOn and RecordingOff. Neither
            ' follows the theme or the accent.
            Case GeneralImageList.ChangeRecord : tmp = My.Resources.RecordingOn
            Case GeneralImageList.ChangeRecord_off : tmp = My.Resources.RecordingOff
            Case GeneralImageList.Config : tmp = My.Resources.config
            Case GeneralImageList.Control_Down : tmp = My.Resources.control_down
            Case GeneralImageList.Control_Down_Sel : tmp = My.Resources.control_down_sel
            Case GeneralImageList.Control_In : tmp = My.Resources.control_in
            Case GeneralImageList.Control_In_Sel : tmp = My.Resources.control_down_sel
            Case GeneralImageList.Control_Out : tmp = My.Resources.control_out
            Case GeneralImageList.Control_Out_Sel : tmp = My.Resources.control_Up_sel
            Case GeneralImageList.Control_Up : tmp = My.Resources.control_Up
            Case GeneralImageList.Conrtol_Up_Sel : tmp = My.Resources.control_Up_sel
            Case GeneralImageList.Disk : tmp = My.Resources.disk
            Case GeneralImageList.DiskSel : tmp = My.Resources.disk_sel
            Case GeneralImageList.DiskPress : tmp = My.Resources.disk_press
            ' Door_Closed and Door_Open give door and doorover, the images of mainImgList's
            ' AccessClosed and AccessOpen. Door_Locked gives doorLocked, which has no place in
            ' that list.
            Case GeneralImageList.Door_Closed : tmp = My.Resources.door
            Case GeneralImageList.Door_Open : tmp = My.Resources.doorover
            Case GeneralImageList.Door_Locked : tmp = My.Resources.doorLocked
            Case GeneralImageList.Enter : tmp = My.Resources.Enter
            Case GeneralImageList.Enter_down : tmp = My.Resources.Enter_down
            Case GeneralImageList.Enter_Over : tmp = My.Resources.Enter_Over
            Case GeneralImageList.EnterpriseView : tmp = My.Resources.EnterpriseView
            Case GeneralImageList.FacilityMapView : tmp = My.Resources.FacilityMapView
            ' FileOpen and its _Down and _Over states come from sPlayer5, splayer5_d and
            ' sPlayer5_o. eImageID.OPEN resolves to this case.
            Case GeneralImageList.FileOpen : tmp = My.Resources.sPlayer5
            Case GeneralImageList.FileOpen_Down : tmp = My.Resources.splayer5_d
            Case GeneralImageList.FileOpen_Over : tmp = My.Resources.sPlayer5_o
            Case GeneralImageList.Film : tmp = My.Resources.film
            Case GeneralImageList.FileSave : tmp = My.Resources.file_save
            ' FolderClosed and FolderOpen share closedFolder and openFolder with mainImgList
            ' positions 29 and 30.
            Case GeneralImageList.FolderClosed : tmp = My.Resources.closedFolder
            Case GeneralImageList.FolderOpen : tmp = My.Resources.openFolder
            ' The Icon cases are not in numeric order: Icon12 and Icon15 come before Icon3. Select
            ' Case matches by value, so this order has no effect on the result.
            Case GeneralImageList.Icon0 : tmp = My.Resources.Icon0
            Case GeneralImageList.Icon12 : tmp = My.Resources.Icon12
            Case GeneralImageList.Icon15 : tmp = My.Resources.Icon15
            Case GeneralImageList.Icon3 : tmp = My.Resources.Icon3
            Case GeneralImageList.Icon4 : tmp = My.Resources.Icon4
            Case GeneralImageList.Icon5 : tmp = My.Resources.Icon5
            Case GeneralImageList.Icon6 : tmp = My.Resources.Icon6
            Case GeneralImageList.Icon7 : tmp = My.Resources.Icon7
            Case GeneralImageList.Icon8 : tmp = My.Resources.Icon8
            Case GeneralImageList.Icon9 : tmp = My.Resources.Icon9
            Case GeneralImageList.Icon10 : tmp = My.Resources.Icon10
            Case GeneralImageList.Icon11 : tmp = My.Resources.Icon11
            Case GeneralImageList.Icon13 : tmp = My.Resources.Icon13
            Case GeneralImageList.Icon14 : tmp = My.Resources.Icon14
            Case GeneralImageList.Key : tmp = My.Resources.key
            Case GeneralImageList.Layout : tmp = My.Resources.layout
            Case GeneralImageList.LayoutView : tmp = My.Resources.LayoutView
            Case GeneralImageList.Lay1 : tmp = My.Resources.lay1
            Case GeneralImageList.Lay1_Down : tmp = My.Resources.lay1_down
            Case GeneralImageList.Lay4 : tmp = My.Resources.layout4
            Case GeneralImageList.Lay4_Down : tmp = My.Resources.lay4_down
            Case GeneralImageList.Lay8 : tmp = My.Resources.layout6
            Case GeneralImageList.Lay8_Down : tmp = My.Resources.lay6_down
            Case GeneralImageList.Lay9 : tmp = My.Resources.lay9
            Case GeneralImageList.Lay9_Down : tmp = My.Resources.lay9_down
            Case GeneralImageList.Lay10 : tmp = My.Resources.lay10
            Case GeneralImageList.Lay10_Down : tmp = My.Resources.lay3_down
            Case GeneralImageList.Lay13 : tmp = My.Resources.lay13
            Case GeneralImageList.Lay13_Down : tmp = My.Resources.Lay13_down
            Case GeneralImageList.Lay13_2 : tmp = My.Resources.lay13_2
            Case GeneralImageList.Lay13_2_Down : tmp = My.Resources.Lay13_2_down
            Case GeneralImageList.Lay16 : tmp = My.Resources.lay16
            Case GeneralImageList.Lay16_Down : tmp = My.Resources.lay16_down
            Case GeneralImageList.Lay19 : tmp = My.Resources.lay19
            Case GeneralImageList.Lay19_Down : tmp = My.Resources.lay19_down
            Case GeneralImageList.Lay25 : tmp = My.Resources.lay25
            Case GeneralImageList.Lay25_Down : tmp = My.Resources.lay25_down
            Case GeneralImageList.Lay32 : tmp = My.Resources.lay36
            Case GeneralImageList.Lay32_Down : tmp = My.Resources.lay36_sel
            Case GeneralImageList.LayCustom : tmp = My.Resources.lay_custom
            Case GeneralImageList.LayCustom_Down : tmp = My.Resources.lay_custom_down
            Case GeneralImageList.Light0 : tmp = My.Resources.Light0
            Case GeneralImageList.Lock : tmp = My.Resources.Lock
            Case GeneralImageList.Lock_blue : tmp = My.Resources.Lock_blue
            Case GeneralImageList.MediaBorder : tmp = My.Resources.medaiborder
            Case GeneralImageList.Microphone : tmp = My.Resources.Microphone
            Case GeneralImageList.Microphone_on : tmp = My.Resources.Microphone_on
            ' eImageID.MINIMIZE resolves to this case. Minimize2, Restore2 and Close2 below return
            ' a separate set of resources.
            Case GeneralImageList.Minimize : tmp = My.Resources.Minimize
            Case GeneralImageList.Minimize2 : tmp = My.Resources.Minimize2
            Case GeneralImageList.Restore2 : tmp = My.Resources.Restore2
            Case GeneralImageList.Close2 : tmp = My.Resources.Close2
            ' Motion and its two states come from sPlayer3, sPlayer3_d and sPlayer3_o. Single_Mode
            ' uses the sPlayer trio and FileOpen the sPlayer5 trio, so all three controls follow
            ' the same plain, _d and _o scheme.
            Case GeneralImageList.Motion : tmp = My.Resources.sPlayer3
            Case GeneralImageList.Motion_Down : tmp = My.Resources.sPlayer3_d
            Case GeneralImageList.Motion_Over : tmp = My.Resources.sPlayer3_o
            Case GeneralImageList.MotionIndicator_off : tmp = My.Resources.motion_indicator_off
            Case GeneralImageList.MotionIndicator_on : tmp = My.Resources.motion_indicator_on
            ' A resource whose name begins with a digit is exposed through My.Resources with a
            ' leading underscore, since an identifier cannot start with a digit. That is why
            ' Mult_1x to Mult_3x read _1x to _3x.
            Case GeneralImageList.Mult_1x : tmp = My.Resources._1x
            Case GeneralImageList.Mult_2x : tmp = My.Resources._2x
            Case GeneralImageList.Mult_3x : tmp = My.Resources._3x
            Case GeneralImageList.NextBtn : tmp = My.Resources.NextBtn
            Case GeneralImageList.NextFile : tmp = My.Resources._next
            Case GeneralImageList.NextFile_Down : tmp = My.Resources.next_d
            Case GeneralImageList.NextFile_Over : tmp = My.Resources.next_o
            Case GeneralImageList.NoSound : tmp = My.Resources.nosound
            Case GeneralImageList.NoSound_Blue : tmp = My.Resources.nosound_blue
            Case GeneralImageList.NoSound_Grey : tmp = My.Resources.nosound_grey
            Case GeneralImageList.ObjectZoom : tmp = My.Resources.ObjectZoom
            Case GeneralImageList.ObjectZoom_Down : tmp = My.Resources.Object_Zoom_Down
            Case GeneralImageList.ObjectZoom_Over : tmp = My.Resources.Object_Zoom_Over
            Case GeneralImageList.Panel : tmp = My.Resources.panel
            Case GeneralImageList.Panel_Background : tmp = My.Resources.pnlBackground
            Case GeneralImageList.Panel_Background_Sel : tmp = My.Resources.pnlBackground_sel
            Case GeneralImageList.Panorama : tmp = My.Resources.Panorama
            Case GeneralImageList.Panorama_24 : tmp = My.Resources.Panorama_24
            Case GeneralImageList.Panorama_tb : tmp = My.Resources.tb_Panorama
            Case GeneralImageList.Panorama_tb_sel : tmp = My.Resources.tb_Panorama_sel
            Case GeneralImageList.Panorama_Dark : tmp = My.Resources.Panorama_Dark
            Case GeneralImageList.Panorama_Orange : tmp = My.Resources.Panorama_Orange
            Case GeneralImageList.Pause : tmp = My.Resources.Pause
            Case GeneralImageList.Pause_Down : tmp = My.Resources.Pause_d
            ' People returns treeimg14, the image of mainImgList's UsersImage at position 14.
            Case GeneralImageList.People : tmp = My.Resources.treeimg14
            Case GeneralImageList.PopOut : tmp = My.Resources.Pop_Out
            Case GeneralImageList.PopOut_Dark : tmp = My.Resources.PopOut_Dark
            Case GeneralImageList.PopOut_White : tmp = My.Resources.PopOut_White
            ' PopOut_Pressed returns PopOut_Orange, PopOut_Green or PopOut_Blue. PopOut_sel, a
            ' separate member below, always returns Pop_Out_sel whatever the accent.
            Case GeneralImageList.PopOut_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.PopOut_Orange
                    Case StyleColor.Green : tmp = My.Resources.PopOut_Green
                    Case StyleColor.Blue : tmp = My.Resources.PopOut_Blue
                End Select
            Case GeneralImageList.PopOutSmall_Dark : tmp = My.Resources.PopOutSmall_Dark
            Case GeneralImageList.PopOutSmall_White : tmp = My.Resources.PopOutSmall_White
            Case GeneralImageList.PopOut_sel : tmp = My.Resources.Pop_Out_sel
            Case GeneralImageList.PrevBtn : tmp = My.Resources.PrevBtn
            Case GeneralImageList.PrevFile : tmp = My.Resources.prev
            Case GeneralImageList.PrevFile_Down : tmp = My.Resources.prev_d
            Case GeneralImageList.PrevFile_Over : tmp = My.Resources.prev_o
            Case GeneralImageList.Print : tmp = My.Resources.print
            Case GeneralImageList.PTZ_Camera : tmp = My.Resources.ptz_camera
            ' PTZ_Camera_Down returns nextcamerad and PTZ_Preset_Down returns presetd. The plain
            ' and _Over states of those two controls share resources with GetPtzImgList positions
            ' 16, 17, 30 and 31.
            Case GeneralImageList.PTZ_Camera_Down : tmp = My.Resources.nextcamerad
            Case GeneralImageList.PTZ_Camera_Over : tmp = My.Resources.ptz_camera_over
            ' The _Disabled members have no counterpart in GetPtzImgList, which holds only normal
            ' and over images. Most of them return the matching ptz_ image name with a _disabled
            ' suffix, such as ptz_Up_R_disabled for PTZ_UpR_Disabled. PTZ_Stop_Disabled uses
            ' stop_disabled.
            Case GeneralImageList.PTZ_Down_Disabled : tmp = My.Resources.ptz_Down_disabled
            Case GeneralImageList.PTZ_DownL_Disabled : tmp = My.Resources.ptz_DownL_disabled
            Case GeneralImageList.PTZ_DownR_Disabled : tmp = My.Resources.ptz_DownR_disabled
            Case GeneralImageList.PTZ_FocusFar_Disabled : tmp = My.Resources.ptz_focusFar_disabled
            Case GeneralImageList.PTZ_FocusNear_Disabled : tmp = My.Resources.ptz_focusNear_disabled
            Case GeneralImageList.PTZ_In_Disabled : tmp = My.Resources.ptz_in_disabled
            Case GeneralImageList.PTZ_Left_Disabled : tmp = My.Resources.ptz_Left_disabled
            Case GeneralImageList.PTZ_Out_Disabled : tmp = My.Resources.ptz_out_disabled
            Case GeneralImageList.PTZ_Preset : tmp = My.Resources.ptz_preset
            Case GeneralImageList.PTZ_Preset_Down : tmp = My.Resources.presetd
            Case GeneralImageList.PTZ_Preset_Over : tmp = My.Resources.ptz_preset_over
            Case GeneralImageList.PTZ_Right_Disabled : tmp = My.Resources.ptz_Right_disabled
            Case GeneralImageList.PTZ_ShutterClose_Disabled : tmp = My.Resources.ptz_shutterClose_disabled
            Case GeneralImageList.PTZ_ShutterOpen_Disabled : tmp = My.Resources.ptz_shutterOpen_disabled
            Case GeneralImageList.PTZ_Stop_Disabled : tmp = My.Resources.stop_disabled
            Case GeneralImageList.PTZ_UpL_Disabled : tmp = My.Resources.ptz_UpL_disabled
            Case GeneralImageList.PTZ_Up_Disabled : tmp = My.Resources.ptz_Up_disabled
            Case GeneralImageList.PTZ_UpR_Disabled : tmp = My.Resources.ptz_Up_R_disabled
            ' The PtzCamera state members are outside the dark pass, so ImageDark never changes
            ' the image they return.
            Case GeneralImageList.PtzCameraOff_grey : tmp = My.Resources.PtzCameraOff_grey
            Case GeneralImageList.PtzCameraOff_blue : tmp = My.Resources.PtzCameraOff_blue
            Case GeneralImageList.PtzCameraOn_grey : tmp = My.Resources.PtzCameraOn_grey
            Case GeneralImageList.PtzCameraOn_blue : tmp = My.Resources.PtzCameraOn_blue
            Case GeneralImageList.PtzCameraOn_motion : tmp = My.Resources.PtzCameraOn_motion
            Case GeneralImageList.PtzCameraRecAlways_blue : tmp = My.Resources.PtzCameraRecAlways_motion
            Case GeneralImageList.PtzCameraRecAlways_grey : tmp = My.Resources.PtzCameraBlue_grey
            Case GeneralImageList.QuadView : tmp = My.Resources.tb_Quad
            Case GeneralImageList.QuadView_24 : tmp = My.Resources.Quad_24
            Case GeneralImageList.QuadView_Sel : tmp = My.Resources.tb_Quad_sel
            Case GeneralImageList.Retrieve : tmp = My.Resources.retrieve
            Case GeneralImageList.Retrieve_over : tmp = My.Resources.retrievedataOver
            Case GeneralImageList.Play0 : tmp = My.Resources.Play0
            Case GeneralImageList.Play1 : tmp = My.Resources.Play1
            Case GeneralImageList.Play2 : tmp = My.Resources.Play2
            Case GeneralImageList.RemoveItem : tmp = My.Resources.RemoveItem_grey
            Case GeneralImageList.RecentHistory_Dark : tmp = My.Resources.RecentHistory_Dark
            Case GeneralImageList.RecentHistory_White : tmp = My.Resources.RecentHistory_White
            Case GeneralImageList.RecentHistorySmall_Dark : tmp = My.Resources.RecentHistorySmall_Dark
            Case GeneralImageList.RecentHistorySmall_White : tmp = My.Resources.RecentHistorySmall_White
            Case GeneralImageList.Restore : tmp = My.Resources.Restore
            ' RightArrow and RightArrow_Down return ptz_Right and ptz_Right_over, the images at
            ' positions 6 and 7 of GetPtzImgList. ptz_Right is also the RightArrow image of
            ' GetActionImg.
            Case GeneralImageList.RightArrow : tmp = My.Resources.ptz_Right
            Case GeneralImageList.RightArrow_Down : tmp = My.Resources.ptz_Right_over
            Case GeneralImageList.Save : tmp = My.Resources.save
            Case GeneralImageList.SaveCD : tmp = My.Resources.SaveCD
            Case GeneralImageList.SaveCDOver : tmp = My.Resources.SaveCD_Over
            Case GeneralImageList.SaveCDPress : tmp = My.Resources.SaveCD_press
            Case GeneralImageList.Search : tmp = My.Resources.Search
            Case GeneralImageList.Search_Cfg : tmp = My.Resources.Search_cfg
            Case GeneralImageList.Search_Dark : tmp = My.Resources.Search_Dark
            Case GeneralImageList.Search_Orange : tmp = My.Resources.Search_Orange
            Case GeneralImageList.Search_White : tmp = My.Resources.Search_White
            Case GeneralImageList.ElviVexLogo : tmp = My.Resources.VI_Logo__White_text

            Case GeneralImageList.Previous_Dark : tmp = My.Resources.Previous_Dark
            Case GeneralImageList.Previous_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Previous_Orange
                    Case StyleColor.Green : tmp = My.Resources.Previous_Green
                    Case StyleColor.Blue : tmp = My.Resources.Previous_Blue
                End Select
            Case GeneralImageList.Previous_White : tmp = My.Resources.Previous_White

            Case GeneralImageList.CreateClip_Dark : tmp = My.Resources.CreateClip_Dark
            Case GeneralImageList.CreateClip_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.CreateClip_Orange
                    Case StyleColor.Green : tmp = My.Resources.CreateClip_Green
                    Case StyleColor.Blue : tmp = My.Resources.CreateClip_Blue
                End Select
            Case GeneralImageList.CreateClip_White : tmp = My.Resources.CreateClip_White

            Case GeneralImageList.Bookmark_Dark : tmp = My.Resources.Bookmark_Dark
            Case GeneralImageList.Bookmark_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Bookmark_Orange
                    Case StyleColor.Green : tmp = My.Resources.Bookmark_Green
                    Case StyleColor.Blue : tmp = My.Resources.Bookmark_Blue
                End Select
            Case GeneralImageList.Bookmark_White : tmp = My.Resources.Bookmark_White

            Case GeneralImageList.Download_Dark : tmp = My.Resources.Download_Dark
            Case GeneralImageList.Download_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Download_Orange
                    Case StyleColor.Green : tmp = My.Resources.Download_Green
                    Case StyleColor.Blue : tmp = My.Resources.Download_Blue
                End Select
            Case GeneralImageList.Download_White : tmp = My.Resources.Download_White

            Case GeneralImageList.Search_Down : tmp = My.Resources.Search_Down
            ' Search_Light returns magnifying_glass_01, a resource not named after the member.
            ' Search_Dark and Search_White above use same-named resources.
            Case GeneralImageList.Search_Light : tmp = My.Resources.magnifying_glass_01
            Case GeneralImageList.Search_Next : tmp = My.Resources.Search_Next
            Case GeneralImageList.Search2 : tmp = My.Resources.search2
            Case GeneralImageList.Single_Mode : tmp = My.Resources.sPlayer
            Case GeneralImageList.Single_Mode_Down : tmp = My.Resources.sPlayer_d
            Case GeneralImageList.Single_Mode_Over : tmp = My.Resources.sPlayer_o
            Case GeneralImageList.SmallWindow_Blue : tmp = My.Resources.smallWindow_blue
            Case GeneralImageList.SmallWindow_Blue_Down : tmp = My.Resources.smallWindowd_blue
            Case GeneralImageList.SmallWindow_Blue_Over : tmp = My.Resources.smallWindowo_blue
            Case GeneralImageList.SmallWindow_Grey : tmp = My.Resources.smallWindow_grey
            Case GeneralImageList.SmallWindow_Grey_Down : tmp = My.Resources.smallWindowd_grey
            Case GeneralImageList.SmallWindow_Grey_Over : tmp = My.Resources.smallWindowo_grey
            Case GeneralImageList.Snapshot : tmp = My.Resources.snapshot
            Case GeneralImageList.Snapshot24 : tmp = My.Resources.Snapshot24
            ' Sound shares the sound resource with mainImgList's Sound at 53. Sound_Blue and
            ' Sound_Grey return their own resources.
            Case GeneralImageList.Sound : tmp = My.Resources.sound
            Case GeneralImageList.Sound_Blue : tmp = My.Resources.sound_blue
            Case GeneralImageList.Sound_Grey : tmp = My.Resources.sound_grey
            Case GeneralImageList.Stop0 : tmp = My.Resources.Stop0
            Case GeneralImageList.Stop1 : tmp = My.Resources.Stop1
            Case GeneralImageList.Stop2 : tmp = My.Resources.Stop2
            Case GeneralImageList.StopButton : tmp = My.Resources.stop_button
            Case GeneralImageList.StopButton_Down : tmp = My.Resources.stop_button_over
            Case GeneralImageList.StopHalf : tmp = My.Resources.stop_half
            Case GeneralImageList.StartHalf : tmp = My.Resources.start_half
            Case GeneralImageList.MarkerStop : tmp = My.Resources.MarkerStop
            Case GeneralImageList.MarkerStart : tmp = My.Resources.MarkerStart
            Case GeneralImageList.SynBackStep : tmp = My.Resources.syn_back_step
            Case GeneralImageList.SynBackStepActive : tmp = My.Resources.syn_back_step_active
            Case GeneralImageList.SynchPlayer : tmp = My.Resources.synchronized_player
            Case GeneralImageList.SynFF : tmp = My.Resources.syn_ff
            Case GeneralImageList.SynFFActive : tmp = My.Resources.syn_ff_active
            Case GeneralImageList.SynGo : tmp = My.Resources.syn_go
            Case GeneralImageList.SynGoActive : tmp = My.Resources.syn_go_active
            Case GeneralImageList.SynPause : tmp = My.Resources.syn_pause
            Case GeneralImageList.SynPauseAcitve : tmp = My.Resources.syn_pause_active
            Case GeneralImageList.SynRev : tmp = My.Resources.syn_rev
            Case GeneralImageList.SynRevActive : tmp = My.Resources.syn_rev_active
            Case GeneralImageList.SynStep : tmp = My.Resources.syn_step
            Case GeneralImageList.SynStepActive : tmp = My.Resources.syn_step_active
            ' TapeOn returns tapeOn_grey, not the tapeOn resource that mainImgList uses for
            ' VideoFile_Selected at 32.
            Case GeneralImageList.TapeOn : tmp = My.Resources.tapeOn_grey
            Case GeneralImageList.Timeline : tmp = My.Resources.Timeline
            Case GeneralImageList.Timeline_Down : tmp = My.Resources.Timeline_Down
            Case GeneralImageList.Timeline_Over : tmp = My.Resources.Timeline_Over
            Case GeneralImageList.ToolbarBorder : tmp = My.Resources.toolbar_border
            Case GeneralImageList.Unlock : tmp = My.Resources.unlock
            Case GeneralImageList.Unlock_blue : tmp = My.Resources.unlock_blue
            ' WideScreen6x3_18 and WideScreen8x3_24 return lay18 and lay24, and their _Down
            ' members return lay18_down and lay24_down.
            Case GeneralImageList.WideScreen6x3_18 : tmp = My.Resources.lay18
            Case GeneralImageList.WideScreen6x3_18_Down : tmp = My.Resources.lay18_down
            Case GeneralImageList.WideScreen8x3_24 : tmp = My.Resources.lay24
            Case GeneralImageList.WideScreen8x3_24_Down : tmp = My.Resources.lay24_down
            ' ZoomIn_Over and ZoomOut_Over return ptz_in_over2 and ptz_out_over2, the over
            ' partners of ptz_in2 and ptz_out2. The _Player and _Round families each bring their
            ' own plain, _Down and _Over resources.
            Case GeneralImageList.ZoomIn : tmp = My.Resources.ptz_in2
            Case GeneralImageList.ZoomIn_Player : tmp = My.Resources.ZoomIn
            Case GeneralImageList.ZoomIn_Player_Down : tmp = My.Resources.ZoomIn_Down
            Case GeneralImageList.ZoomIn_Player_Over : tmp = My.Resources.ZoomIn_Over
            Case GeneralImageList.ZoomIn_Over : tmp = My.Resources.ptz_in_over2
            Case GeneralImageList.ZoomIn_Round : tmp = My.Resources.ZoomIn_Round
            Case GeneralImageList.ZoomIn_Round_Down : tmp = My.Resources.ZoomIn_Round_Down
            Case GeneralImageList.ZoomIn_Round_Over : tmp = My.Resources.ZoomIn_Round_Over
            Case GeneralImageList.ZoomOut : tmp = My.Resources.ptz_out2
            Case GeneralImageList.ZoomOut_Player : tmp = My.Resources.ZoomOut
            Case GeneralImageList.ZoomOut_Player_Down : tmp = My.Resources.ZoomOut_Down
            Case GeneralImageList.ZoomOut_Player_Over : tmp = My.Resources.ZoomOut_Over
            Case GeneralImageList.ZoomOut_Over : tmp = My.Resources.ptz_out_over2
            Case GeneralImageList.ZoomOut_Round : tmp = My.Resources.ZoomOut_Round
            Case GeneralImageList.ZoomOut_Round_Down : tmp = My.Resources.ZoomOut_Round_Down
            Case GeneralImageList.ZoomOut_Round_Over : tmp = My.Resources.ZoomOut_Round_Over
            Case GeneralImageList.NoPhoto : tmp = My.Resources.NoPhoto
            ' LowBandWidthPlaybackStreaming returns the bw resource. It has no dark, white or
            ' pressed variant.
            Case GeneralImageList.LowBandWidthPlaybackStreaming : tmp = My.Resources.bw
            Case GeneralImageList.OnePlayer : tmp = My.Resources.OnePlayer
            Case GeneralImageList.OnePlayer_dark : tmp = My.Resources.OnePlayer_dark
            Case GeneralImageList.TwoPlayers : tmp = My.Resources.TwoPlayers
            Case GeneralImageList.TwoPlayers_dark : tmp = My.Resources.TwoPlayers_dark
            Case GeneralImageList.PANEL_Fill : tmp = My.Resources.PANEL_Fill
            Case GeneralImageList.PANEL_Right : tmp = My.Resources.PANEL_Right
            Case GeneralImageList.PANEL_Left : tmp = My.Resources.PANEL_Left
            ' Each BTN_ member has a plain resource and a _BackgroundImage resource of matching
            ' name, one case per member. None of them reads ImageDark or StyleSheetColor.
            Case GeneralImageList.BTN_Play : tmp = My.Resources.BTN_Play
            Case GeneralImageList.BTN_Play_BackgroundImage : tmp = My.Resources.BTN_Play_BackgroundImage
            Case GeneralImageList.BTN_Stop : tmp = My.Resources.BTN_Stop
            Case GeneralImageList.BTN_Stop_BackgroundImage : tmp = My.Resources.BTN_Stop_BackgroundImage
            Case GeneralImageList.BTN_Pause : tmp = My.Resources.BTN_Pause
            Case GeneralImageList.BTN_Pause_BackgroundImage : tmp = My.Resources.BTN_Pause_BackgroundImage
            Case GeneralImageList.BTN_Mute_On : tmp = My.Resources.BTN_Mute_On
            Case GeneralImageList.BTN_Mute_On_BackgroundImage : tmp = My.Resources.BTN_Mute_On_BackgroundImage
            Case GeneralImageList.BTN_Mute_Off : tmp = My.Resources.BTN_Mute_Off
            Case GeneralImageList.BTN_Mute_Off_BackgroundImage : tmp = My.Resources.BTN_Mute_Off_BackgroundImage
            Case GeneralImageList.BTN_Thumb_Blue : tmp = My.Resources.BTN_Thumb_Blue
            Case GeneralImageList.TRACK_Thumb : tmp = My.Resources.TRACK_Thumb
            Case GeneralImageList.movie_track_back : tmp = My.Resources.movie_track_back
            Case GeneralImageList.sound_track_back : tmp = My.Resources.sound_track_back
            ' menu_back is also where eImageID.BACK ends up.
            Case GeneralImageList.menu_back : tmp = My.Resources.menu_back
            Case GeneralImageList.BTN_FF : tmp = My.Resources.BTN_FF
            ' BTN_FF_BackGroundImage differs from the member name only in letter case. VB resolves
            ' names without regard to case, so the spelling has no effect on binding.
            Case GeneralImageList.BTN_FF_BackgroundImage : tmp = My.Resources.BTN_FF_BackGroundImage
            Case GeneralImageList.BTN_FB : tmp = My.Resources.BTN_FB
            Case GeneralImageList.BTN_FB_BackgroundImage : tmp = My.Resources.BTN_FB_BackgroundImage
            Case GeneralImageList.BTN_STB : tmp = My.Resources.BTN_STB
            Case GeneralImageList.BTN_STB_BackgroundImage : tmp = My.Resources.BTN_STB_BackgroundImage
            Case GeneralImageList.BTN_STF : tmp = My.Resources.BTN_STF
            Case GeneralImageList.BTN_STF_BackgroundImage : tmp = My.Resources.BTN_STF_BackgroundImage
            Case GeneralImageList.BTN_Clip : tmp = My.Resources.BTN_Clip
            Case GeneralImageList.BTN_Clip_BackgroundImage : tmp = My.Resources.BTN_Clip_BackgroundImage
            Case GeneralImageList.BTN_Zoom : tmp = My.Resources.BTN_Zoom
            Case GeneralImageList.BTN_Zoom_BackgroundImage : tmp = My.Resources.BTN_Zoom_BackgroundImage
            Case GeneralImageList.BTN_Download : tmp = My.Resources.BTN_Download
            Case GeneralImageList.BTN_Download_BackgroundImage : tmp = My.Resources.BTN_Download_BackgroundImage
            Case GeneralImageList.BTN_ObjectSearch : tmp = My.Resources.BTN_ObjectSearch
            Case GeneralImageList.BTN_ObjectSearch_BackgroundImage : tmp = My.Resources.BTN_ObjectSearch_BackgroundImage
            Case GeneralImageList.BTN_SearchConfig : tmp = My.Resources.BTN_SearchConfig
            Case GeneralImageList.BTN_SearchConfig_BackgroundImage : tmp = My.Resources.BTN_SearchConfig_BackgroundImage
            Case GeneralImageList.BTN_SearchNext : tmp = My.Resources.BTN_SearchNext
            Case GeneralImageList.BTN_SearchNext_BackgroundImage : tmp = My.Resources.BTN_SearchNext_BackgroundImage
            Case GeneralImageList.BTN_PrevFile : tmp = My.Resources.BTN_PrevFile
            Case GeneralImageList.BTN_PrevFile_BackgroundImage : tmp = My.Resources.BTN_PrevFile_BackgroundImage
            Case GeneralImageList.BTN_NextFile : tmp = My.Resources.BTN_NextFile
            Case GeneralImageList.BTN_NextFile_BackgroundImage : tmp = My.Resources.BTN_NextFile_BackgroundImage
            Case GeneralImageList.BTN_ThumbNailPrevUp : tmp = My.Resources.BTN_ThumbNailPrevUp
            Case GeneralImageList.BTN_ThumbNailPrevDown : tmp = My.Resources.BTN_ThumbNailPrevDown
            Case GeneralImageList.BTN_ThumbNailNextUp : tmp = My.Resources.BTN_ThumbNailNextUp
            Case GeneralImageList.BTN_ThumbNailNextDown : tmp = My.Resources.BTN_ThumbNailNextDown
            Case GeneralImageList.Trimmers_Type1 : tmp = My.Resources.Trimmers_Type1
            Case GeneralImageList.Trimmers_Type2 : tmp = My.Resources.Trimmers_Type2
            Case GeneralImageList.Trimmers_Type3 : tmp = My.Resources.Trimmers_Type3
            Case GeneralImageList.Trimmers_Type4 : tmp = My.Resources.Trimmers_Type4
            ' Expand_Dark and Collapse_Dark have only a dark variant. ExpandSmall adds a fixed
            ' White and a fixed Orange rather than a _Pressed member.
            Case GeneralImageList.Expand_Dark : tmp = My.Resources.Expand_Dark
            Case GeneralImageList.Collapse_Dark : tmp = My.Resources.Collapse_Dark
            Case GeneralImageList.ExpandSmall_Dark : tmp = My.Resources.ExpandSmall_Dark
            Case GeneralImageList.ExpandSmall_Orange : tmp = My.Resources.ExpandSmall_Orange
            Case GeneralImageList.ExpandSmall_White : tmp = My.Resources.ExpandSmall_White
            ' MicrophoneOn_Dark and AudioMicOn_Dark are separate members with separate resources,
            ' and so are their Off partners.
            Case GeneralImageList.MicrophoneOn_Dark : tmp = My.Resources.MicrophoneOn_Dark
            Case GeneralImageList.MicrophoneOff_Dark : tmp = My.Resources.MicrophoneOff_Dark
            Case GeneralImageList.AudioMicOn_Dark : tmp = My.Resources.AudioMicOn_Dark
            Case GeneralImageList.AudioMicOff_Dark : tmp = My.Resources.AudioMicOff_Dark

            ' Pause_Dark and Play_Dark are separate from PlaybackPause_Dark and PlaybackPlay_Dark
            ' further down, and each returns its own resource.
            Case GeneralImageList.Pause_Dark : tmp = My.Resources.Pause_Dark
            Case GeneralImageList.Play_Dark : tmp = My.Resources.Play_Dark

            Case GeneralImageList.PlaybackPlay_Dark : tmp = My.Resources.PlaybackPlay_Dark
            Case GeneralImageList.PlaybackPlay_White : tmp = My.Resources.PlaybackPlay_White
            Case GeneralImageList.PlaybackPause_White : tmp = My.Resources.PlaybackPause_White
            Case GeneralImageList.PlaybackFastForward_White : tmp = My.Resources.PlaybackFastForward_White
            Case GeneralImageList.PlaybackRewind_White : tmp = My.Resources.PlaybackRewind_White
            Case GeneralImageList.PlaybackPlay_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.PlaybackPlay_Orange
                    Case StyleColor.Green : tmp = My.Resources.PlaybackPlay_Green
                    Case StyleColor.Blue : tmp = My.Resources.PlaybackPlay_Blue
                End Select
            Case GeneralImageList.PlaybackPause_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.PlaybackPause_Orange
                    Case StyleColor.Green : tmp = My.Resources.PlaybackPause_Green
                    Case StyleColor.Blue : tmp = My.Resources.PlaybackPause_Blue
                End Select
            Case GeneralImageList.PlaybackFastForward_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.PlaybackFastForward_Orange
                    Case StyleColor.Green : tmp = My.Resources.PlaybackFastForward_Green
                    Case StyleColor.Blue : tmp = My.Resources.PlaybackFastForward_Blue
                End Select
            Case GeneralImageList.PlaybackRewind_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.PlaybackRewind_Orange
                    Case StyleColor.Green : tmp = My.Resources.PlaybackRewind_Green
                    Case StyleColor.Blue : tmp = My.Resources.PlaybackRewind_Blue
                End Select

            Case GeneralImageList.PlaybackPause_Dark : tmp = My.Resources.PlaybackPause_Dark
            ' PlaybackStop_Dark returns Stop_Dark rather than a Playback-prefixed resource. It is
            ' the only Stop member in the Playback group, and there is no White or Pressed member
            ' to go with it.
            Case GeneralImageList.PlaybackStop_Dark : tmp = My.Resources.Stop_Dark
            Case GeneralImageList.PlaybackRewind_Dark : tmp = My.Resources.PlaybackRewind_Dark
            Case GeneralImageList.PlaybackStepBack_Dark : tmp = My.Resources.PlaybackStepBack_Dark
            Case GeneralImageList.PlaybackStepForward_Dark : tmp = My.Resources.PlaybackStepForward_Dark
            Case GeneralImageList.PlaybackStepBack_White : tmp = My.Resources.PlaybackStepBack_White
            Case GeneralImageList.PlaybackStepForward_White : tmp = My.Resources.PlaybackStepForward_White
            Case GeneralImageList.PlaybackStepBack_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.PlaybackStepBack_Orange
                    Case StyleColor.Green : tmp = My.Resources.PlaybackStepBack_Green
                    Case StyleColor.Blue : tmp = My.Resources.PlaybackStepBack_Blue
                End Select
            Case GeneralImageList.PlaybackStepForward_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.PlaybackStepForward_Orange
                    Case StyleColor.Green : tmp = My.Resources.PlaybackStepForward_Green
                    Case StyleColor.Blue : tmp = My.Resources.PlaybackStepForward_Blue
                End Select
            ' PlaybackFastForward_Dark is handled after the _Pressed blocks. Its position inside
            ' the Select has no effect on the result.
            Case GeneralImageList.PlaybackFastForward_Dark : tmp = My.Resources.PlaybackFastForward_Dark

            ' Users_Dark and Groups_Dark have only dark variants. The combined UsersGroups family
            ' further down has all three.
            Case GeneralImageList.Users_Dark : tmp = My.Resources.Users_Dark
            Case GeneralImageList.Groups_Dark : tmp = My.Resources.Groups_Dark

            Case GeneralImageList.Motion_Dark : tmp = My.Resources.Motion_Dark
            Case GeneralImageList.Motion_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Motion_Orange
                    Case StyleColor.Green : tmp = My.Resources.Motion_Green
                    Case StyleColor.Blue : tmp = My.Resources.Motion_Blue
                End Select
            Case GeneralImageList.Motion_White : tmp = My.Resources.Motion_White


            ' The directional _Dark cases return resources of the same names. These are separate
            ' from GetPtzImgList's ptz_ images and from the PTZ_ _Disabled members, so each
            ' direction here has its own Dark, Pressed and White set.
            Case GeneralImageList.Up_Dark : tmp = My.Resources.Up_Dark
            Case GeneralImageList.UpLeft_Dark : tmp = My.Resources.UpLeft_Dark
            Case GeneralImageList.UpRight_Dark : tmp = My.Resources.UpRight_Dark
            Case GeneralImageList.Down_Dark : tmp = My.Resources.Down_Dark
            Case GeneralImageList.DownLeft_Dark : tmp = My.Resources.DownLeft_Dark
            Case GeneralImageList.DownRight_Dark : tmp = My.Resources.DownRight_Dark
            Case GeneralImageList.FarLeft_Dark : tmp = My.Resources.FarLeft_Dark
            Case GeneralImageList.Left_Dark : tmp = My.Resources.Left_Dark
            Case GeneralImageList.FarRight_Dark : tmp = My.Resources.FarRight_Dark
            Case GeneralImageList.Right_Dark : tmp = My.Resources.Right_Dark
            Case GeneralImageList.ZoomIn_Dark : tmp = My.Resources.ZoomIn_Dark
            Case GeneralImageList.ZoomOut_Dark : tmp = My.Resources.ZoomOut_Dark
            Case GeneralImageList.ZoomStop_Dark : tmp = My.Resources.ZoomStop_Dark

            ' Members ending in _Orange return a fixed orange resource: AlarmBell_Orange,
            ' PtzCamera_Orange, PtzCameraSmall_Orange, FarLeft_Orange, FarRight_Orange,
            ' ZoomStop_Orange, ExpandSmall_Orange, Add_Orange, EventsSmall_Orange, Search_Orange
            ' and Panorama_Orange. They never read StyleSheetColor, so with a Green or Blue accent
            ' they stay orange while the _Pressed images change color.
            Case GeneralImageList.AlarmBell_Dark : tmp = My.Resources.AlarmBell_Dark
            Case GeneralImageList.AlarmBell_Orange : tmp = My.Resources.AlarmBell_Orange
            Case GeneralImageList.AlarmBell_White : tmp = My.Resources.AlarmBell_White
            ' PtzCamera_Dark and PtzCameraSmall_Dark return PTZCamera_Dark and
            ' PTZCameraSmall_Dark, the images at positions 4 and 7 of GetDarkImgList. Their _White
            ' partners match positions 4 and 7 of GetLightImgList.
            Case GeneralImageList.PtzCamera_Dark : tmp = My.Resources.PTZCamera_Dark
            Case GeneralImageList.PtzCamera_Orange : tmp = My.Resources.PTZCamera_Orange
            Case GeneralImageList.PtzCamera_White : tmp = My.Resources.PTZCamera_White
            Case GeneralImageList.PtzCameraSmall_Dark : tmp = My.Resources.PTZCameraSmall_Dark
            Case GeneralImageList.PtzCameraSmall_Orange : tmp = My.Resources.PTZCameraSmall_Orange
            Case GeneralImageList.PtzCameraSmall_White : tmp = My.Resources.PTZCameraSmall_White

            ' AudioOn and AudioOff each have Dark, Pressed and White members. AudioOnSmall has
            ' only Dark and White, and neither of those follows the accent.
            Case GeneralImageList.AudioOn_Dark : tmp = My.Resources.AudioOn_Dark
            Case GeneralImageList.AudioOn_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.AudioOn_Orange
                    Case StyleColor.Green : tmp = My.Resources.AudioOn_Green
                    Case StyleColor.Blue : tmp = My.Resources.AudioOn_Blue
                End Select
            Case GeneralImageList.AudioOn_White : tmp = My.Resources.AudioOn_White
            Case GeneralImageList.AudioOnSmall_Dark : tmp = My.Resources.AudioOnSmall_Dark
            Case GeneralImageList.AudioOnSmall_White : tmp = My.Resources.AudioOnSmall_White
            Case GeneralImageList.AudioOff_Dark : tmp = My.Resources.AudioOff_Dark
            Case GeneralImageList.AudioOff_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.AudioOff_Orange
                    Case StyleColor.Green : tmp = My.Resources.AudioOff_Green
                    Case StyleColor.Blue : tmp = My.Resources.AudioOff_Blue
                End Select
            Case GeneralImageList.AudioOff_White : tmp = My.Resources.AudioOff_White

            ' For example, with StyleSheetColor set to Blue, Up_Pressed returns Up_Blue. After the
            ' accent changes to Green, a new call returns Up_Green.
            Case GeneralImageList.Up_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Up_Orange
                    Case StyleColor.Green : tmp = My.Resources.Up_Green
                    Case StyleColor.Blue : tmp = My.Resources.Up_Blue
                End Select
            Case GeneralImageList.UpLeft_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.UpLeft_Orange
                    Case StyleColor.Green : tmp = My.Resources.UpLeft_Green
                    Case StyleColor.Blue : tmp = My.Resources.UpLeft_Blue
                End Select
            Case GeneralImageList.UpRight_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.UpRight_Orange
                    Case StyleColor.Green : tmp = My.Resources.UpRight_Green
                    Case StyleColor.Blue : tmp = My.Resources.UpRight_Blue
                End Select
            Case GeneralImageList.Down_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Down_Orange
                    Case StyleColor.Green : tmp = My.Resources.Down_Green
                    Case StyleColor.Blue : tmp = My.Resources.Down_Blue
                End Select
            Case GeneralImageList.DownLeft_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.DownLeft_Orange
                    Case StyleColor.Green : tmp = My.Resources.DownLeft_Green
                    Case StyleColor.Blue : tmp = My.Resources.DownLeft_Blue
                End Select
            Case GeneralImageList.DownRight_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.DownRight_Orange
                    Case StyleColor.Green : tmp = My.Resources.DownRight_Green
                    Case StyleColor.Blue : tmp = My.Resources.DownRight_Blue
                End Select
            Case GeneralImageList.Left_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Left_Orange
                    Case StyleColor.Green : tmp = My.Resources.Left_Green
                    Case StyleColor.Blue : tmp = My.Resources.Left_Blue
                End Select
            Case GeneralImageList.FarLeft_Orange : tmp = My.Resources.FarLeft_Orange
            Case GeneralImageList.Right_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Right_Orange
                    Case StyleColor.Green : tmp = My.Resources.Right_Green
                    Case StyleColor.Blue : tmp = My.Resources.Right_Blue
                End Select
            Case GeneralImageList.FarRight_Orange : tmp = My.Resources.FarRight_Orange
            Case GeneralImageList.ZoomIn_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.ZoomIn_Orange
                    Case StyleColor.Green : tmp = My.Resources.ZoomIn_Green
                    Case StyleColor.Blue : tmp = My.Resources.ZoomIn_Blue
                End Select
            Case GeneralImageList.ZoomOut_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.ZoomOut_Orange
                    Case StyleColor.Green : tmp = My.Resources.ZoomOut_Green
                    Case StyleColor.Blue : tmp = My.Resources.ZoomOut_Blue
                End Select
            Case GeneralImageList.ZoomStop_Orange : tmp = My.Resources.ZoomStop_Orange

            Case GeneralImageList.Up_White : tmp = My.Resources.Up_White
            Case GeneralImageList.UpLeft_White : tmp = My.Resources.UpLeft_White
            Case GeneralImageList.UpRight_White : tmp = My.Resources.UpRight_White
            Case GeneralImageList.Down_White : tmp = My.Resources.Down_White
            Case GeneralImageList.DownLeft_White : tmp = My.Resources.DownLeft_White
            Case GeneralImageList.DownRight_White : tmp = My.Resources.DownRight_White
            Case GeneralImageList.Left_White : tmp = My.Resources.Left_White
            Case GeneralImageList.FarLeft_White : tmp = My.Resources.FarLeft_White
            Case GeneralImageList.Right_White : tmp = My.Resources.Right_White
            Case GeneralImageList.FarRight_White : tmp = My.Resources.FarRight_White
            Case GeneralImageList.ZoomIn_White : tmp = My.Resources.ZoomIn_White
            Case GeneralImageList.ZoomOut_White : tmp = My.Resources.ZoomOut_White
            Case GeneralImageList.ZoomStop_White : tmp = My.Resources.ZoomStop_White

            Case GeneralImageList.FocusNear_Dark : tmp = My.Resources.FocusNear_Dark
            Case GeneralImageList.FocusNear_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.FocusNear_Orange
                    Case StyleColor.Green : tmp = My.Resources.FocusNear_Green
                    Case StyleColor.Blue : tmp = My.Resources.FocusNear_Blue
                End Select
            Case GeneralImageList.FocusNear_White : tmp = My.Resources.FocusNear_White
            Case GeneralImageList.FocusFar_Dark : tmp = My.Resources.FocusFar_Dark
            Case GeneralImageList.FocusFar_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.FocusFar_Orange
                    Case StyleColor.Green : tmp = My.Resources.FocusFar_Green
                    Case StyleColor.Blue : tmp = My.Resources.FocusFar_Blue
                End Select
            Case GeneralImageList.FocusFar_White : tmp = My.Resources.FocusFar_White

            Case GeneralImageList.ShutterClose_Dark : tmp = My.Resources.ShutterClose_Dark
            Case GeneralImageList.ShutterClose_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.ShutterClose_Orange
                    Case StyleColor.Green : tmp = My.Resources.ShutterClose_Green
                    Case StyleColor.Blue : tmp = My.Resources.ShutterClose_Blue
                End Select
            Case GeneralImageList.ShutterClose_White : tmp = My.Resources.ShutterClose_White
            Case GeneralImageList.ShutterOpen_Dark : tmp = My.Resources.ShutterOpen_Dark
            Case GeneralImageList.ShutterOpen_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.ShutterOpen_Orange
                    Case StyleColor.Green : tmp = My.Resources.ShutterOpen_Green
                    Case StyleColor.Blue : tmp = My.Resources.ShutterOpen_Blue
                End Select
            Case GeneralImageList.ShutterOpen_White : tmp = My.Resources.ShutterOpen_White

            ' Layout2_Dark is handled here with the other layouts, although it is declared much
            ' later in the enum. Its Pressed and White cases sit in the matching blocks below.
            Case GeneralImageList.Layout1_Dark : tmp = My.Resources.Layout1_Dark
            Case GeneralImageList.Layout2_Dark : tmp = My.Resources.Layout2_Dark
            Case GeneralImageList.Layout4_Dark : tmp = My.Resources.Layout4_Dark
            Case GeneralImageList.Layout8_Dark : tmp = My.Resources.Layout8_Dark
            Case GeneralImageList.Layout9_Dark : tmp = My.Resources.Layout9_Dark
            Case GeneralImageList.Layout10_Dark : tmp = My.Resources.Layout10_Dark
            Case GeneralImageList.Layout13_Dark : tmp = My.Resources.Layout13_Dark
            Case GeneralImageList.Layout13_2_Dark : tmp = My.Resources.Layout13_2_Dark
            Case GeneralImageList.Layout16_Dark : tmp = My.Resources.Layout16_Dark
            Case GeneralImageList.Layout19_Dark : tmp = My.Resources.Layout19_Dark
            Case GeneralImageList.Layout25_Dark : tmp = My.Resources.Layout25_Dark
            Case GeneralImageList.Layout36_Dark : tmp = My.Resources.Layout36_Dark
            Case GeneralImageList.Layout18Wide_Dark : tmp = My.Resources.Layout18Wide_Dark
            Case GeneralImageList.Layout24Wide_Dark : tmp = My.Resources.Layout24Wide_Dark
            Case GeneralImageList.LayoutAuto_Dark : tmp = My.Resources.LayoutAuto_Dark

            ' For example, Layout1_Pressed with StyleSheetColor Green returns Layout1_Green. With
            ' the default Orange it returns Layout1_Orange.
            Case GeneralImageList.Layout1_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Layout1_Orange
                    Case StyleColor.Green : tmp = My.Resources.Layout1_Green
                    Case StyleColor.Blue : tmp = My.Resources.Layout1_Blue
                End Select
            Case GeneralImageList.Layout2_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Layout2_Orange
                    Case StyleColor.Green : tmp = My.Resources.Layout2_Green
                    Case StyleColor.Blue : tmp = My.Resources.Layout2_Blue
                End Select
            Case GeneralImageList.Layout4_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Layout4_Orange
                    Case StyleColor.Green : tmp = My.Resources.Layout4_Green
                    Case StyleColor.Blue : tmp = My.Resources.Layout4_Blue
                End Select
            Case GeneralImageList.Layout8_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Layout8_Orange
                    Case StyleColor.Green : tmp = My.Resources.Layout8_Green
                    Case StyleColor.Blue : tmp = My.Resources.Layout8_Blue
                End Select
            Case GeneralImageList.Layout9_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Layout9_Orange
                    Case StyleColor.Green : tmp = My.Resources.Layout9_Green
                    Case StyleColor.Blue : tmp = My.Resources.Layout9_Blue
                End Select
            Case GeneralImageList.Layout10_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Layout10_Orange
                    Case StyleColor.Green : tmp = My.Resources.Layout10_Green
                    Case StyleColor.Blue : tmp = My.Resources.Layout10_Blue
                End Select
            Case GeneralImageList.Layout13_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Layout13_Orange
                    Case StyleColor.Green : tmp = My.Resources.Layout13_Green
                    Case StyleColor.Blue : tmp = My.Resources.Layout13_Blue
                End Select
            Case GeneralImageList.Layout13_2_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Layout13_2_Orange
                    Case StyleColor.Green : tmp = My.Resources.Layout13_2_Green
                    Case StyleColor.Blue : tmp = My.Resources.Layout13_2_Blue
                End Select
            Case GeneralImageList.Layout16_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Layout16_Orange
                    Case StyleColor.Green : tmp = My.Resources.Layout16_Green
                    Case StyleColor.Blue : tmp = My.Resources.Layout16_Blue
                End Select
            Case GeneralImageList.Layout19_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Layout19_Orange
                    Case StyleColor.Green : tmp = My.Resources.Layout19_Green
                    Case StyleColor.Blue : tmp = My.Resources.Layout19_Blue
                End Select
            Case GeneralImageList.Layout25_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Layout25_Orange
                    Case StyleColor.Green : tmp = My.Resources.Layout25_Green
                    Case StyleColor.Blue : tmp = My.Resources.Layout25_Blue
                End Select
            Case GeneralImageList.Layout36_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Layout36_Orange
                    Case StyleColor.Green : tmp = My.Resources.Layout36_Green
                    Case StyleColor.Blue : tmp = My.Resources.Layout36_Blue
                End Select

            Case GeneralImageList.Layout18Wide_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Layout18Wide_Orange
                    Case StyleColor.Green : tmp = My.Resources.Layout18Wide_Green
                    Case StyleColor.Blue : tmp = My.Resources.Layout18Wide_Blue
                End Select
            Case GeneralImageList.Layout24Wide_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Layout24Wide_Orange
                    Case StyleColor.Green : tmp = My.Resources.Layout24Wide_Green
                    Case StyleColor.Blue : tmp = My.Resources.Layout24Wide_Blue
                End Select


            ' The White block covers LayoutAuto_White. The Pressed blocks above have no LayoutAuto
            ' case, which matches the enum: it has no LayoutAuto_Pressed member.
            Case GeneralImageList.Layout1_White : tmp = My.Resources.Layout1_White
            Case GeneralImageList.Layout2_White : tmp = My.Resources.Layout2_White
            Case GeneralImageList.Layout4_White : tmp = My.Resources.Layout4_White
            Case GeneralImageList.Layout8_White : tmp = My.Resources.Layout8_White
            Case GeneralImageList.Layout9_White : tmp = My.Resources.Layout9_White
            Case GeneralImageList.Layout10_White : tmp = My.Resources.Layout10_White
            Case GeneralImageList.Layout13_White : tmp = My.Resources.Layout13_White
            Case GeneralImageList.Layout13_2_White : tmp = My.Resources.Layout13_2_White
            Case GeneralImageList.Layout16_White : tmp = My.Resources.Layout16_White
            Case GeneralImageList.Layout19_White : tmp = My.Resources.Layout19_White
            Case GeneralImageList.Layout25_White : tmp = My.Resources.Layout25_White
            Case GeneralImageList.Layout36_White : tmp = My.Resources.Layout36_White
            Case GeneralImageList.Layout18Wide_White : tmp = My.Resources.Layout18Wide_White
            Case GeneralImageList.Layout24Wide_White : tmp = My.Resources.Layout24Wide_White
            Case GeneralImageList.LayoutAuto_White : tmp = My.Resources.LayoutAuto_White
            Case GeneralImageList.AutoFit_Dark : tmp = My.Resources.AutoFit_Dark
            Case GeneralImageList.AutoFit_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.AutoFit_Orange
                    Case StyleColor.Green : tmp = My.Resources.AutoFit_Green
                    Case StyleColor.Blue : tmp = My.Resources.AutoFit_Blue
                End Select

            Case GeneralImageList.AutoFit_White : tmp = My.Resources.AutoFit_White
            Case GeneralImageList.PlayRecordedSmall_Dark : tmp = My.Resources.PlayRecordedSmall_Dark
            Case GeneralImageList.PlayRecordedSmall_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.PlayRecordedSmall_Orange
                    Case StyleColor.Green : tmp = My.Resources.PlayRecordedSmall_Green
                    Case StyleColor.Blue : tmp = My.Resources.PlayRecordedSmall_Blue
                End Select
            Case GeneralImageList.PlayRecordedSmall_White : tmp = My.Resources.PlayRecordedSmall_White
            ' PopOutSmall_Black and NoCamera_Dark each have a single variant, so they look the
            ' same in both themes and with every accent.
            Case GeneralImageList.PopOutSmall_Black : tmp = My.Resources.PopOutSmall_Black
            Case GeneralImageList.NoCamera_Dark : tmp = My.Resources.NoCamera_Dark

            ' About_Dark and About_White are the images at position 9 of GetDarkImgList and
            ' GetLightImgList.
            Case GeneralImageList.About_Dark : tmp = My.Resources.About_Dark
            Case GeneralImageList.About_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.About_Orange
                    Case StyleColor.Green : tmp = My.Resources.About_Green
                    Case StyleColor.Blue : tmp = My.Resources.About_Blue
                End Select
            Case GeneralImageList.About_White : tmp = My.Resources.About_White

            Case GeneralImageList.InfoSmall_Dark : tmp = My.Resources.InfoSmall_Dark
            Case GeneralImageList.InfoSmall_White : tmp = My.Resources.InfoSmall_White

            Case GeneralImageList.IPAddress_Dark : tmp = My.Resources.IPAddress_Dark
            Case GeneralImageList.IPAddress_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.IPAddress_Orange
                    Case StyleColor.Green : tmp = My.Resources.IPAddress_Green
                    Case StyleColor.Blue : tmp = My.Resources.IPAddress_Blue
                End Select
            Case GeneralImageList.IPAddress_White : tmp = My.Resources.IPAddress_White

            Case GeneralImageList.LicenseAgreement_Dark : tmp = My.Resources.LicenseAgreement_Dark
            Case GeneralImageList.LicenseAgreement_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.LicenseAgreement_Orange
                    Case StyleColor.Green : tmp = My.Resources.LicenseAgreement_Green
                    Case StyleColor.Blue : tmp = My.Resources.LicenseAgreement_Blue
                End Select
            Case GeneralImageList.LicenseAgreement_White : tmp = My.Resources.LicenseAgreement_White

            Case GeneralImageList.SupportRemote_Dark : tmp = My.Resources.SupportRemote_Dark
            Case GeneralImageList.SupportRemote_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.SupportRemote_Orange
                    Case StyleColor.Green : tmp = My.Resources.SupportRemote_Green
                    Case StyleColor.Blue : tmp = My.Resources.SupportRemote_Blue
                End Select
            Case GeneralImageList.SupportRemote_White : tmp = My.Resources.SupportRemote_White

            Case GeneralImageList.SupportOnline_Dark : tmp = My.Resources.SupportOnline_Dark
            Case GeneralImageList.SupportOnline_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.SupportOnline_Orange
                    Case StyleColor.Green : tmp = My.Resources.SupportOnline_Green
                    Case StyleColor.Blue : tmp = My.Resources.SupportOnline_Blue
                End Select
            Case GeneralImageList.SupportOnline_White : tmp = My.Resources.SupportOnline_White

            Case GeneralImageList.Snapshot_Dark : tmp = My.Resources.Snapshot_Dark
            Case GeneralImageList.Snapshot_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Snapshot_Orange
                    Case StyleColor.Green : tmp = My.Resources.Snapshot_Green
                    Case StyleColor.Blue : tmp = My.Resources.Snapshot_Blue
                End Select
            Case GeneralImageList.Snapshot_White : tmp = My.Resources.Snapshot_White

            Case GeneralImageList.Timeline_Dark : tmp = My.Resources.Timeline_Dark
            Case GeneralImageList.Timeline_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Timeline_Orange
                    Case StyleColor.Green : tmp = My.Resources.Timeline_Green
                    Case StyleColor.Blue : tmp = My.Resources.Timeline_Blue
                End Select
            Case GeneralImageList.Timeline_White : tmp = My.Resources.Timeline_White

            ' The Go members reuse the FarRight resources in all three variants, including
            ' each accent color for the pressed state. The Go button and the FarRight arrow
            ' always look identical.
            Case GeneralImageList.Go_Dark : tmp = My.Resources.FarRight_Dark
            Case GeneralImageList.Go_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.FarRight_Orange
                    Case StyleColor.Green : tmp = My.Resources.FarRight_Green
                    Case StyleColor.Blue : tmp = My.Resources.FarRight_Blue
                End Select
            Case GeneralImageList.Go_White : tmp = My.Resources.FarRight_White

            Case GeneralImageList.Logout_Dark : tmp = My.Resources.Logout_Dark
            Case GeneralImageList.Logout_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Logout_Orange
                    Case StyleColor.Green : tmp = My.Resources.Logout_Green
                    Case StyleColor.Blue : tmp = My.Resources.Logout_Blue
                End Select
            Case GeneralImageList.Logout_White : tmp = My.Resources.Logout_White

            ' Close_Dark and Close_White are the images at position 5 of the two lists.
            ' eImageID.CLOSE_ICON resolves to Close_White here.
            Case GeneralImageList.Close_Dark : tmp = My.Resources.Close_Dark
            Case GeneralImageList.Close_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Close_Orange
                    Case StyleColor.Green : tmp = My.Resources.Close_Green
                    Case StyleColor.Blue : tmp = My.Resources.Close_Blue
                End Select
            Case GeneralImageList.Close_White : tmp = My.Resources.Close_White
            Case GeneralImageList.CloseSmall_Dark : tmp = My.Resources.CloseSmall_Dark
            Case GeneralImageList.CloseSmall_White : tmp = My.Resources.CloseSmall_White

            ' Lock_Dark and Lock_White are the images at position 6 of the two lists. Lock_White
            ' also fills position 12 of the light list.
            Case GeneralImageList.Lock_Dark : tmp = My.Resources.Lock_Dark
            Case GeneralImageList.Lock_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Lock_Orange
                    Case StyleColor.Green : tmp = My.Resources.Lock_Green
                    ' With the Blue accent, the pressed lock is Lock_blue, the same resource
                    ' GetImage returns for the Lock_blue member.
                    Case StyleColor.Blue : tmp = My.Resources.Lock_blue
                End Select
            Case GeneralImageList.Lock_White : tmp = My.Resources.Lock_White
            ' Unlock has only Dark and White members, and so do LockSmall and UnlockSmall. None of
            ' the three reads StyleSheetColor.
            Case GeneralImageList.Unlock_Dark : tmp = My.Resources.Unlock_Dark
            Case GeneralImageList.Unlock_White : tmp = My.Resources.Unlock_White

            Case GeneralImageList.LockSmall_Dark : tmp = My.Resources.LockSmall_Dark
            Case GeneralImageList.LockSmall_White : tmp = My.Resources.LockSmall_White

            Case GeneralImageList.UnlockSmall_Dark : tmp = My.Resources.UnlockSmall_Dark
            Case GeneralImageList.UnlockSmall_White : tmp = My.Resources.UnlockSmall_White

            Case GeneralImageList.Refresh_Dark : tmp = My.Resources.Refresh_Dark
            ' CyclePTZ, CyclePTZStop, AddPTZPreset and DeletePTZPreset list their cases in Dark,
            ' White, Pressed order. Order inside a Select has no effect on which case runs.
            Case GeneralImageList.CyclePTZ_Dark : tmp = My.Resources.CyclePTZ_Dark
            Case GeneralImageList.CyclePTZ_White : tmp = My.Resources.CyclePTZ_White
            Case GeneralImageList.CyclePTZ_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.CyclePTZ_Orange
                    Case StyleColor.Green
                    Case StyleColor.Blue
                End Select


            Case GeneralImageList.CyclePTZStop_Dark : tmp = My.Resources.CyclePTZStop_Dark
            Case GeneralImageList.CyclePTZStop_White : tmp = My.Resources.CyclePTZStop_White
            Case GeneralImageList.CyclePTZStop_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.CyclePTZStop_Orange
                    Case StyleColor.Green
                    Case StyleColor.Blue
                End Select

            Case GeneralImageList.AddPTZPreset_Dark : tmp = My.Resources.AddPTZPreset_Dark
            Case GeneralImageList.AddPTZPreset_White : tmp = My.Resources.AddPTZPreset_White
            Case GeneralImageList.AddPTZPreset_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.AddPTZPreset_Orange
                    Case StyleColor.Green
                    Case StyleColor.Blue
                End Select

            Case GeneralImageList.DeletePTZPreset_Dark : tmp = My.Resources.DeletePTZPreset_Dark
            Case GeneralImageList.DeletePTZPreset_White : tmp = My.Resources.DeletePTZPreset_White
            Case GeneralImageList.DeletePTZPreset_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.DeletePTZPreset_Orange
                    Case StyleColor.Green
                    Case StyleColor.Blue
                End Select

            Case GeneralImageList.Refresh_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Refresh_Orange
                    Case StyleColor.Green : tmp = My.Resources.Refresh_Green
                    Case StyleColor.Blue : tmp = My.Resources.Refresh_Blue
                End Select
            Case GeneralImageList.Refresh_White : tmp = My.Resources.Refresh_White

            Case GeneralImageList.Save_Dark : tmp = My.Resources.Save_Dark
            Case GeneralImageList.Save_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Save_Orange
                    Case StyleColor.Green : tmp = My.Resources.Save_Green
                    Case StyleColor.Blue : tmp = My.Resources.Save_Blue
                End Select
            Case GeneralImageList.Save_White : tmp = My.Resources.Save_White

            Case GeneralImageList.Load_Dark : tmp = My.Resources.Load_Dark
            Case GeneralImageList.Load_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Load_Orange
                    Case StyleColor.Green : tmp = My.Resources.Load_Green
                    Case StyleColor.Blue : tmp = My.Resources.Load_Blue
                End Select
            Case GeneralImageList.Load_White : tmp = My.Resources.Load_White

            Case GeneralImageList.Edit_Dark : tmp = My.Resources.Edit_Dark
            Case GeneralImageList.Edit_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Edit_Orange
                    Case StyleColor.Green : tmp = My.Resources.Edit_Green
                    Case StyleColor.Blue : tmp = My.Resources.Edit_Blue
                End Select
            Case GeneralImageList.Edit_White : tmp = My.Resources.Edit_White

            Case GeneralImageList.Settings_Dark : tmp = My.Resources.Settings_Dark
            Case GeneralImageList.Settings_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Settings_Orange
                    Case StyleColor.Green : tmp = My.Resources.Settings_Green
                    Case StyleColor.Blue : tmp = My.Resources.Settings_Blue
                End Select
            Case GeneralImageList.Settings_White : tmp = My.Resources.Settings_White

            ' CameraEdit_Dark has only a dark variant, so it looks the same whatever ImageDark or
            ' StyleSheetColor holds.
            Case GeneralImageList.CameraEdit_Dark : tmp = My.Resources.CameraEdit_Dark

            ' Camera_Dark returns the same resource that the dark-theme pass gives every
            ' unselected camera state.
            Case GeneralImageList.Camera_Dark : tmp = My.Resources.Camera_Dark
            Case GeneralImageList.Camera_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Camera_Orange
                    Case StyleColor.Green : tmp = My.Resources.Camera_Green
                    Case StyleColor.Blue : tmp = My.Resources.Camera_Blue
                End Select
            Case GeneralImageList.Camera_White : tmp = My.Resources.Camera_White

            ' UsersGroups_Dark and UsersGroups_White are the images at position 2 of
            ' GetDarkImgList and GetLightImgList.
            Case GeneralImageList.UsersGroups_Dark : tmp = My.Resources.UsersGroups_Dark
            Case GeneralImageList.UsersGroups_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.UsersGroups_Orange
                    Case StyleColor.Green : tmp = My.Resources.UsersGroups_Green
                    Case StyleColor.Blue : tmp = My.Resources.UsersGroups_Blue
                End Select
            Case GeneralImageList.UsersGroups_White : tmp = My.Resources.UsersGroups_White

            ' Server_Dark and Server_White are the images at position 1 of GetDarkImgList and
            ' GetLightImgList.
            Case GeneralImageList.Server_Dark : tmp = My.Resources.Server_Dark
            Case GeneralImageList.Server_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Server_Orange
                    Case StyleColor.Green : tmp = My.Resources.Server_Green
                    Case StyleColor.Blue : tmp = My.Resources.Server_Blue
                End Select
            Case GeneralImageList.Server_White : tmp = My.Resources.Server_White

            Case GeneralImageList.FacilityMap_Dark : tmp = My.Resources.FacilityMap_Dark
            Case GeneralImageList.FacilityMap_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.FacilityMap_Orange
                    Case StyleColor.Green : tmp = My.Resources.FacilityMap_Green
                    Case StyleColor.Blue : tmp = My.Resources.FacilityMap_Blue
                End Select
            Case GeneralImageList.FacilityMap_White : tmp = My.Resources.FacilityMap_White

            Case GeneralImageList.LiveVideo_Dark : tmp = My.Resources.LiveVideo_Dark
            Case GeneralImageList.LiveVideo_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.LiveVideo_Orange
                    Case StyleColor.Green : tmp = My.Resources.LiveVideo_Green
                    Case StyleColor.Blue : tmp = My.Resources.LiveVideo_Blue
                End Select

            Case GeneralImageList.LiveVideo_White : tmp = My.Resources.LiveVideo_White

            Case GeneralImageList.Disable_Dark : tmp = My.Resources.Disable_Dark
            Case GeneralImageList.Disable_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Disable_Orange
                    Case StyleColor.Green : tmp = My.Resources.Disable_Green
                    Case StyleColor.Blue : tmp = My.Resources.Disable_Blue
                End Select
            Case GeneralImageList.Disable_White : tmp = My.Resources.Disable_White

            ' Folder_White is the image at position 3 of the light list. Folder_Dark, handled
            ' further down, is position 3 of the dark list. Neither has a Pressed member.
            Case GeneralImageList.Folder_White : tmp = My.Resources.Folder_White

            Case GeneralImageList.Tools_Dark : tmp = My.Resources.Tools_Dark
            Case GeneralImageList.Tools_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Tools_Orange
                    Case StyleColor.Green : tmp = My.Resources.Tools_Green
                    Case StyleColor.Blue : tmp = My.Resources.Tools_Blue
                End Select
            Case GeneralImageList.Tools_White : tmp = My.Resources.Tools_White

            Case GeneralImageList.AccessView_Dark : tmp = My.Resources.AccessView_Dark
            Case GeneralImageList.AccessView_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.AccessView_Orange
                    Case StyleColor.Green : tmp = My.Resources.AccessView_Green
                    Case StyleColor.Blue : tmp = My.Resources.AccessView_Blue
                End Select
            Case GeneralImageList.AccessView_White : tmp = My.Resources.AccessView_White

            Case GeneralImageList.PreviousMap_Dark : tmp = My.Resources.PreviousMap_Dark
            Case GeneralImageList.PreviousMap_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.PreviousMap_Orange
                    Case StyleColor.Green : tmp = My.Resources.PreviousMap_Green
                    Case StyleColor.Blue : tmp = My.Resources.PreviousMap_Blue
                End Select
            Case GeneralImageList.PreviousMap_White : tmp = My.Resources.PreviousMap_White

            Case GeneralImageList.Help_Dark : tmp = My.Resources.Help_Dark
            Case GeneralImageList.Help_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Help_Orange
                    Case StyleColor.Green : tmp = My.Resources.Help_Green
                    Case StyleColor.Blue : tmp = My.Resources.Help_Blue
                End Select
            Case GeneralImageList.Help_White : tmp = My.Resources.Help_White

            Case GeneralImageList.GuardTour_Dark : tmp = My.Resources.GuardTour_Dark
            Case GeneralImageList.GuardTour_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.GuardTour_Orange
                    Case StyleColor.Green : tmp = My.Resources.GuardTour_Green
                    Case StyleColor.Blue : tmp = My.Resources.GuardTour_Blue
                End Select
            Case GeneralImageList.GuardTour_White : tmp = My.Resources.GuardTour_White

            Case GeneralImageList.Report_Dark : tmp = My.Resources.Report_Dark
            Case GeneralImageList.Report_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Report_Orange
                    Case StyleColor.Green : tmp = My.Resources.Report_Green
                    Case StyleColor.Blue : tmp = My.Resources.Report_Blue
                End Select
            Case GeneralImageList.Report_White : tmp = My.Resources.Report_White

            Case GeneralImageList.EventViewer_Dark : tmp = My.Resources.EventViewer_Dark
            Case GeneralImageList.EventViewer_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.EventViewer_Orange
                    Case StyleColor.Green : tmp = My.Resources.EventViewer_Green
                    Case StyleColor.Blue : tmp = My.Resources.EventViewer_Blue
                End Select
            Case GeneralImageList.EventViewer_White : tmp = My.Resources.EventViewer_White

            Case GeneralImageList.SystemLog_Dark : tmp = My.Resources.SystemLog_Dark
            Case GeneralImageList.SystemLog_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.SystemLog_Orange
                    Case StyleColor.Green : tmp = My.Resources.SystemLog_Green
                    Case StyleColor.Blue : tmp = My.Resources.SystemLog_Blue
                End Select
            Case GeneralImageList.SystemLog_White : tmp = My.Resources.SystemLog_White

            Case GeneralImageList.Views_Dark : tmp = My.Resources.Views_Dark
            Case GeneralImageList.Views_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Views_Orange
                    Case StyleColor.Green : tmp = My.Resources.Views_Green
                    Case StyleColor.Blue : tmp = My.Resources.Views_Blue
                End Select
            Case GeneralImageList.Views_White : tmp = My.Resources.Views_White

            Case GeneralImageList.Statistics_Dark : tmp = My.Resources.Statistics_Dark
            Case GeneralImageList.Statistics_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Statistics_Orange
                    Case StyleColor.Green : tmp = My.Resources.Statistics_Green
                    Case StyleColor.Blue : tmp = My.Resources.Statistics_Blue
                End Select
            Case GeneralImageList.Statistics_White : tmp = My.Resources.Statistics_White

            Case GeneralImageList.CameraRange_Dark : tmp = My.Resources.CameraRange_Dark
            Case GeneralImageList.CameraRange_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.CameraRange_Orange
                    Case StyleColor.Green : tmp = My.Resources.CameraRange_Green
                    Case StyleColor.Blue : tmp = My.Resources.CameraRange_Blue
                End Select
            Case GeneralImageList.CameraRange_White : tmp = My.Resources.CameraRange_White

            ' Workstation has only Dark and White members. The smaller WorkstationSmall family
            ' further down also has a Pressed member.
            Case GeneralImageList.Workstation_Dark : tmp = My.Resources.Workstation_Dark
            Case GeneralImageList.Workstation_White : tmp = My.Resources.Workstation_White


            Case GeneralImageList.Folder_Dark : tmp = My.Resources.Folder_Dark
            Case GeneralImageList.Events_Dark : tmp = My.Resources.Events_Dark
            Case GeneralImageList.Events_White : tmp = My.Resources.Events_White

            ' Add_Dark, Add_DarkOrange and Add_Orange are three fixed resources. None of them
            ' follows the accent color.
            Case GeneralImageList.Add_Dark : tmp = My.Resources.Add_Dark
            Case GeneralImageList.Add_DarkOrange : tmp = My.Resources.Add_DarkOrange
            Case GeneralImageList.Add_Orange : tmp = My.Resources.Add_Orange

            Case GeneralImageList.Rules_Dark : tmp = My.Resources.Rules_Dark
            Case GeneralImageList.Rules_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Rules_Orange
                    Case StyleColor.Green : tmp = My.Resources.Rules_Green
                    Case StyleColor.Blue : tmp = My.Resources.Rules_Blue
                End Select
            Case GeneralImageList.Rules_White : tmp = My.Resources.Rules_White

            Case GeneralImageList.MapCaption_Dark : tmp = My.Resources.MapCaption_Dark
            Case GeneralImageList.MapCaption_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.MapCaption_Orange
                    Case StyleColor.Green : tmp = My.Resources.MapCaption_Green
                    Case StyleColor.Blue : tmp = My.Resources.MapCaption_Blue
                End Select
            Case GeneralImageList.MapCaption_White : tmp = My.Resources.MapCaption_White

            Case GeneralImageList.LaneViewer_Dark : tmp = My.Resources.LaneViewer_Dark
            Case GeneralImageList.LaneViewer_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.LaneViewer_Orange
                    Case StyleColor.Green : tmp = My.Resources.LaneViewer_Green
                    Case StyleColor.Blue : tmp = My.Resources.LaneViewer_Blue
                End Select
            Case GeneralImageList.LaneViewer_White : tmp = My.Resources.LaneViewer_White


            Case GeneralImageList.ImageSize1x_Dark : tmp = My.Resources.ImageSize1x_Dark
            Case GeneralImageList.ImageSize1x_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.ImageSize1x_Orange
                    Case StyleColor.Green : tmp = My.Resources.ImageSize1x_Green
                    Case StyleColor.Blue : tmp = My.Resources.ImageSize1x_Blue
                End Select
            Case GeneralImageList.ImageSize1x_White : tmp = My.Resources.ImageSize1x_White
            Case GeneralImageList.ImageSize2x_Dark : tmp = My.Resources.ImageSize2x_Dark
            Case GeneralImageList.ImageSize2x_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.ImageSize2x_Orange
                    Case StyleColor.Green : tmp = My.Resources.ImageSize2x_Green
                    Case StyleColor.Blue : tmp = My.Resources.ImageSize2x_Blue
                End Select
            Case GeneralImageList.ImageSize2x_White : tmp = My.Resources.ImageSize2x_White
            Case GeneralImageList.ImageSize3x_Dark : tmp = My.Resources.ImageSize3x_Dark
            Case GeneralImageList.ImageSize3x_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.ImageSize3x_Orange
                    Case StyleColor.Green : tmp = My.Resources.ImageSize3x_Green
                    Case StyleColor.Blue : tmp = My.Resources.ImageSize3x_Blue
                End Select
            Case GeneralImageList.ImageSize3x_White : tmp = My.Resources.ImageSize3x_White
            Case GeneralImageList.ImageSizeNormal_Dark : tmp = My.Resources.ImageSizeNormal_Dark
            Case GeneralImageList.ImageSizeNormal_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.ImageSizeNormal_Orange
                    Case StyleColor.Green : tmp = My.Resources.ImageSizeNormal_Green
                    Case StyleColor.Blue : tmp = My.Resources.ImageSizeNormal_Blue
                End Select
            Case GeneralImageList.ImageSizeNormal_White : tmp = My.Resources.ImageSizeNormal_White
            Case GeneralImageList.ImageSizeStretched_Dark : tmp = My.Resources.ImageSizeStretched_Dark
            Case GeneralImageList.ImageSizeStretched_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.ImageSizeStretched_Orange
                    Case StyleColor.Green : tmp = My.Resources.ImageSizeStretched_Green
                    Case StyleColor.Blue : tmp = My.Resources.ImageSizeStretched_Blue
                End Select
            Case GeneralImageList.ImageSizeStretched_White : tmp = My.Resources.ImageSizeStretched_White

            Case GeneralImageList.LicensePlate_Dark : tmp = My.Resources.LicensePlate_Dark
            Case GeneralImageList.LicensePlate_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.LicensePlate_Orange
                    Case StyleColor.Green : tmp = My.Resources.LicensePlate_Green
                    Case StyleColor.Blue : tmp = My.Resources.LicensePlate_Blue
                End Select
            Case GeneralImageList.LicensePlate_White : tmp = My.Resources.LicensePlate_White
            ' These cases Return directly instead of setting tmp. The result is the same,
            ' because nothing runs between the end of this Select and Return tmp.
            Case GeneralImageList.Map_Door_Opened : Return My.Resources.Map_Door_Opened
            Case GeneralImageList.Map_Door_Closed : Return My.Resources.Map_Door_Closed
            Case GeneralImageList.Map_Door_Locked : Return My.Resources.Map_Door_Locked
            ' DoorOpen_Dark has only a dark variant, unlike Door, DoorLocked and DoorUnlocked,
            ' which each have Dark, Pressed and White.
            Case GeneralImageList.DoorOpen_Dark : tmp = My.Resources.DoorOpen_Dark
            Case GeneralImageList.Door_Dark : tmp = My.Resources.Door_Dark
            Case GeneralImageList.Door_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.Door_Orange
                    Case StyleColor.Green : tmp = My.Resources.Door_Green
                    Case StyleColor.Blue : tmp = My.Resources.Door_Blue
                End Select
            Case GeneralImageList.Door_White : tmp = My.Resources.Door_White
            Case GeneralImageList.DoorLocked_Dark : tmp = My.Resources.DoorLocked_Dark
            Case GeneralImageList.DoorLocked_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.DoorLocked_Orange
                    Case StyleColor.Green : tmp = My.Resources.DoorLocked_Green
                    Case StyleColor.Blue : tmp = My.Resources.DoorLocked_Blue
                End Select
            Case GeneralImageList.DoorLocked_White : tmp = My.Resources.DoorLocked_White
            Case GeneralImageList.DoorUnlocked_Dark : tmp = My.Resources.DoorUnlocked_Dark
            Case GeneralImageList.DoorUnlocked_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.DoorUnlocked_Orange
                    Case StyleColor.Green : tmp = My.Resources.DoorUnlocked_Green
                    Case StyleColor.Blue : tmp = My.Resources.DoorUnlocked_Blue
                End Select
            Case GeneralImageList.DoorUnlocked_White : tmp = My.Resources.DoorUnlocked_White

            ' FolderSmall_White is the image at position 13 of GetLightImgList. EventsSmall,
            ' further down, has a fixed Orange member where the other small icons have a Pressed
            ' one.
            Case GeneralImageList.FolderSmall_Dark : tmp = My.Resources.FolderSmall_Dark
            Case GeneralImageList.FolderSmall_White : tmp = My.Resources.FolderSmall_White
            Case GeneralImageList.FolderSmall_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.FolderSmall_Orange
                    Case StyleColor.Green : tmp = My.Resources.FolderSmall_Green
                    Case StyleColor.Blue : tmp = My.Resources.FolderSmall_Blue
                End Select
            Case GeneralImageList.ToolsSmall_Dark : tmp = My.Resources.ToolsSmall_Dark
            Case GeneralImageList.ToolsSmall_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.ToolsSmall_Orange
                    Case StyleColor.Green : tmp = My.Resources.ToolsSmall_Green
                    Case StyleColor.Blue : tmp = My.Resources.ToolsSmall_Blue
                End Select
            Case GeneralImageList.ToolsSmall_White : tmp = My.Resources.ToolsSmall_White
            Case GeneralImageList.FacilityMapSmall_Dark : tmp = My.Resources.FacilityMapSmall_Dark
            Case GeneralImageList.FacilityMapSmall_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.FacilityMapSmall_Orange
                    Case StyleColor.Green : tmp = My.Resources.FacilityMapSmall_Green
                    Case StyleColor.Blue : tmp = My.Resources.FacilityMapSmall_Blue
                End Select
            Case GeneralImageList.FacilityMapSmall_White : tmp = My.Resources.FacilityMapSmall_White
            Case GeneralImageList.WorkstationSmall_Dark : tmp = My.Resources.WorkstationSmall_Dark
            Case GeneralImageList.WorkstationSmall_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.WorkstationSmall_Orange
                    Case StyleColor.Green : tmp = My.Resources.WorkstationSmall_Green
                    Case StyleColor.Blue : tmp = My.Resources.WorkstationSmall_Blue
                End Select
            Case GeneralImageList.WorkstationSmall_White : tmp = My.Resources.WorkstationSmall_White
            Case GeneralImageList.EventsSmall_Dark : tmp = My.Resources.EventsSmall_Dark
            Case GeneralImageList.EventsSmall_Orange : tmp = My.Resources.EventsSmall_Orange
            Case GeneralImageList.EventsSmall_White : tmp = My.Resources.EventsSmall_White
            Case GeneralImageList.HelpSmall_Dark : tmp = My.Resources.HelpSmall_Dark
            Case GeneralImageList.HelpSmall_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : tmp = My.Resources.HelpSmall_Orange
                    Case StyleColor.Green : tmp = My.Resources.HelpSmall_Green
                    Case StyleColor.Blue : tmp = My.Resources.HelpSmall_Blue
                End Select
            Case GeneralImageList.HelpSmall_White : tmp = My.Resources.HelpSmall_White

            ' Here the color branches Return directly. If StyleSheetColor matches none of
            ' them, control falls out of the outer Select and Return tmp gives back Nothing,
            ' as with the tmp-based cases.
            Case GeneralImageList.TimelinePreview_Dark : Return My.Resources.TimelinePreview_Dark
            Case GeneralImageList.TimelinePreview_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : Return My.Resources.TimelinePreview_Orange
                    Case StyleColor.Green : Return My.Resources.TimelinePreview_Green
                    Case StyleColor.Blue : Return My.Resources.TimelinePreview_Blue
                End Select
            Case GeneralImageList.TimelinePreview_White : Return My.Resources.TimelinePreview_White

            Case GeneralImageList.Camera_Map_Fixed : Return My.Resources.Camera_Map_Fixed
            Case GeneralImageList.Camera_Map_PTZ : Return My.Resources.Camera_Map_PTZ
            Case GeneralImageList.Camera_Map_360 : Return My.Resources.Camera_Map_360
            Case GeneralImageList.SmartSearch_Dark : Return My.Resources.SmartSearch_Dark
            Case GeneralImageList.SmartSearch_White : Return My.Resources.SmartSearch_White
            ' Same rule as TimelinePreview_Pressed: an unmatched accent value ends with
            ' Nothing.
            Case GeneralImageList.SmartSearch_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : Return My.Resources.SmartSearch_Orange
                    Case StyleColor.Green : Return My.Resources.SmartSearch_Green
                    Case StyleColor.Blue : Return My.Resources.SmartSearch_Blue
                End Select
            ' PointOfSale_White returns the resource named PointOfSale_Light. PointOfSale_Dark
            ' returns PointOfSale_dark, which differs from the member only in letter case.
            Case GeneralImageList.PointOfSale_Dark : Return My.Resources.PointOfSale_dark
            Case GeneralImageList.PointOfSale_White : Return My.Resources.PointOfSale_Light
            ' Same rule again: only Orange, Green and Blue produce an image.
            Case GeneralImageList.PointOfSale_Pressed
                Select Case StyleSheetColor
                    Case StyleColor.Orange : Return My.Resources.PointOfSale_orange
                    Case StyleColor.Green : Return My.Resources.PointOfSale_green
                    Case StyleColor.Blue : Return My.Resources.PointOfSale_blue
                End Select
        End Select
        ' Every case that assigned tmp ends here, and so does any value without a case, for which
        ' tmp is still Nothing.
        Return tmp
    End Function

    ''' <summary>
    ''' Always the same embedded image, whatever the theme or accent color.
    ''' </summary>
    Public Shared Function GetSplashScreen() As Image
        Return My.Resources.SplashV6_2
    End Function

    ''' <summary>
    ''' One resource per frame piece, whatever ImageDark or StyleSheetColor are set to. A number
    ''' outside 0 to 7 cast to FramePositions returns Nothing.
    ''' </summary>
    Public Shared Function GetFrameImage(ByVal iPosition As FramePositions) As Image
        ' For example, GetFrameImage(FramePositions.Right), value 3, returns Frame_Right, and
        ' GetFrameImage(FramePositions.TopLeft), value 1, returns Frame_TopLeft.
        Dim tmp As Image = Nothing
        Select Case iPosition
            Case FramePositions.Bottom
                tmp = My.Resources.Frame_Bottom
            Case FramePositions.BottomLeft
                tmp = My.Resources.Frame_BottomLeft
            Case FramePositions.BottomRight
                tmp = My.Resources.Frame_BottomRight
            Case FramePositions.Left
                tmp = My.Resources.Frame_Left
            Case FramePositions.Right
                tmp = My.Resources.Frame_Right
            Case FramePositions.Top
                tmp = My.Resources.Frame_Top
            Case FramePositions.TopLeft
                tmp = My.Resources.Frame_TopLeft
            Case FramePositions.TopRight
                tmp = My.Resources.Frame_TopRight
        End Select
        Return tmp
    End Function


    ''' <summary>
    ''' Each PTZ direction has five sizes, giving values 0 to 39 in groups of five. Up is 0 to
    ''' 4, Down 5 to 9, Left 10 to 14, Right 15 to 19, DnRt 20 to 24, UpRt 25 to 29, UpLft 30 to
    ''' 34 and DnLft 35 to 39. After those, Magnify is 40 up to MoveAllDirections at 46. The
    ''' Down group is declared Small to Large, the reverse of every other group. Adding a size
    ''' offset to a group's first value therefore does not give the same size in every group.
    ''' </summary>
    Public Enum CursorName
        ''' <summary>
        ''' Ptz_Up_Large is 0. The Large member of each direction group is its first value, except
        ''' Down: Ptz_Left_Large is 10, Ptz_Right_Large 15, Ptz_DnRt_Large 20, Ptz_UpRt_Large 25,
        ''' Ptz_UpLft_Large 30 and Ptz_DnLft_Large 35, while Ptz_Down_Large is 9.
        ''' </summary>
        Ptz_Up_Large
        Ptz_Up_Mid_Large
        Ptz_UP_Mid
        Ptz_UP_Mid_Small
        Ptz_Up_Small
        ''' <summary>
        ''' This is the one group ordered from Small up to Large. Ptz_Down_Small is 5 and
        ''' Ptz_Down_Large is 9.
        ''' </summary>
        Ptz_Down_Small
        Ptz_Down_Mid_Small
        Ptz_Down_Mid
        Ptz_Down_Mid_Large
        Ptz_Down_Large
        Ptz_Left_Large
        Ptz_Left_Mid_Large
        Ptz_Left_Mid
        Ptz_Left_Mid_Small
        Ptz_Left_Small
        Ptz_Right_Large
        Ptz_Right_Mid_Large
        Ptz_Right_Mid
        Ptz_Right_Mid_Small
        Ptz_Right_Small
        Ptz_DnRt_Large
        Ptz_DnRt_Mid_Large
        Ptz_DnRt_Mid
        Ptz_DnRt_Mid_Small
        Ptz_DnRt_Small
        Ptz_UpRt_Large
        Ptz_UpRt_Mid_Large
        Ptz_UpRt_Mid
        Ptz_UpRt_Mid_Small
        Ptz_UpRt_Small
        Ptz_UpLft_Large
        Ptz_UpLft_Mid_Large
        Ptz_UpLft_Mid
        Ptz_UpLft_Mid_Small
        Ptz_UpLft_Small
        Ptz_DnLft_Large
        Ptz_DnLft_Mid_Large
        Ptz_DnLft_Mid
        Ptz_DnLft_Mid_Small
        Ptz_DnLft_Small
        ''' <summary>
        ''' Magnify is 40, TrackNwSe 41, HandOver 42, HandMove 43, HandArrow 44 and Horizontal_Arrow
        ''' 45. GetCursor builds each from its own resource.
        ''' </summary>
        Magnify
        TrackNwSe
        HandOver
        HandMove
        HandArrow
        Horizontal_Arrow
        MoveAllDirections
    End Enum

    ''' <summary>
    ''' Each named case wraps an embedded cursor's bytes in a MemoryStream and builds a new
    ''' Cursor from it. Every call therefore returns a fresh object, and the caller owns it.
    ''' Case Else guarantees tmp is assigned on every path. Any value without a case, including
    ''' a number outside the enum, gets the shared Cursors.Default. That shared cursor belongs
    ''' to Windows Forms rather than the caller.
    ''' </summary>
    Public Shared Function GetCursor(ByVal iCursor As CursorName) As Cursor
        Dim tmp As Cursor
        Dim ms As Stream
        Select Case iCursor
            Case CursorName.HandArrow
                ' Each resource used here is a byte array that MemoryStream wraps, and the
                ' Cursor(Stream) constructor reads cursor data from that stream. For example,
                ' GetCursor(CursorName.HandArrow), value 44, takes this case and builds its cursor
                ' from harrow.
                ms = New MemoryStream(My.Resources.harrow)
                tmp = New Cursor(ms)
            Case CursorName.HandMove
                ms = New MemoryStream(My.Resources.hmove)
                tmp = New Cursor(ms)
            Case CursorName.HandOver
                ms = New MemoryStream(My.Resources.hns)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_Up_Large
                ms = New MemoryStream(My.Resources.ptz_Up_Large)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_Up_Mid_Large
                ms = New MemoryStream(My.Resources.ptz_Up_Mid_Large)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_UP_Mid
                ms = New MemoryStream(My.Resources.ptz_Up_Mid)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_UP_Mid_Small
                ms = New MemoryStream(My.Resources.ptz_Up_Mid_Small)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_Up_Small
                ms = New MemoryStream(My.Resources.ptz_Up_Small)
                tmp = New Cursor(ms)
            ' Ptz_Down_Large is 9. Cases match by name, so the Down group's reversed numbering
            ' does not affect which resource is picked.
            Case CursorName.Ptz_Down_Large
                ms = New MemoryStream(My.Resources.ptz_Down_Large)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_Down_Mid_Large
                ms = New MemoryStream(My.Resources.ptz_Down_Mid_Large)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_Down_Mid
                ms = New MemoryStream(My.Resources.ptz_Down_Mid)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_Down_Mid_Small
                ms = New MemoryStream(My.Resources.ptz_Down_Mid_Small)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_Down_Small
                ms = New MemoryStream(My.Resources.ptz_Down_Small)
                tmp = New Cursor(ms)

            Case CursorName.Ptz_DnLft_Large
                ms = New MemoryStream(My.Resources.ptz_DnLft_Large)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_DnLft_Mid_Large
                ms = New MemoryStream(My.Resources.ptz_DnLft_Mid_Large)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_DnLft_Mid
                ms = New MemoryStream(My.Resources.ptz_DnLft_Mid)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_DnLft_Mid_Small
                ms = New MemoryStream(My.Resources.ptz_DnLft_Mid_Small)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_DnLft_Small
                ms = New MemoryStream(My.Resources.ptz_DnLft_Mid_Small)
                tmp = New Cursor(ms)

            Case CursorName.Ptz_DnRt_Large
                ms = New MemoryStream(My.Resources.ptz_DnRt_Large)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_DnRt_Mid_Large
                ms = New MemoryStream(My.Resources.ptz_DnRt_Mid_Large)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_DnRt_Mid
                ms = New MemoryStream(My.Resources.ptz_DnRt_Mid)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_DnRt_Mid_Small
                ms = New MemoryStream(My.Resources.ptz_DnRt_Mid_Small)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_DnRt_Small
                ms = New MemoryStream(My.Resources.ptz_DnRt_Mid_Small)
                tmp = New Cursor(ms)

            Case CursorName.Ptz_UpLft_Large
                ms = New MemoryStream(My.Resources.ptz_UpLft_Large)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_UpLft_Mid_Large
                ms = New MemoryStream(My.Resources.ptz_UpLft_Mid_Large)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_UpLft_Mid
                ms = New MemoryStream(My.Resources.ptz_UpLft_Mid)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_UpLft_Mid_Small
                ms = New MemoryStream(My.Resources.ptz_UpLft_Mid_Small)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_UpLft_Small
                ms = New MemoryStream(My.Resources.ptz_UpLft_Mid_Small)
                tmp = New Cursor(ms)

            Case CursorName.Ptz_UpRt_Large
                ms = New MemoryStream(My.Resources.ptz_UpRt_Large)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_UpRt_Mid_Large
                ms = New MemoryStream(My.Resources.ptz_UpRt_Mid_Large)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_UpRt_Mid
                ms = New MemoryStream(My.Resources.ptz_UpRt_Mid)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_UpRt_Mid_Small
                ms = New MemoryStream(My.Resources.ptz_UpRt_Mid_Small)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_UpRt_Small
                ms = New MemoryStream(My.Resources.ptz_UpRt_Mid_Small)
                tmp = New Cursor(ms)


            ' Horizontal_Arrow (45) is handled between the diagonal groups and the left group.
            ' Case order has no effect on the result.
            Case CursorName.Horizontal_Arrow
                ms = New MemoryStream(My.Resources.Horizontal_arrow)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_Left_Large
                ms = New MemoryStream(My.Resources.ptz_Left_Large)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_Left_Mid_Large
                ms = New MemoryStream(My.Resources.ptz_Left_Mid_Large)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_Left_Mid
                ms = New MemoryStream(My.Resources.ptz_Left_Mid)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_Left_Mid_Small
                ms = New MemoryStream(My.Resources.ptz_Left_Mid_Small)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_Left_Small
                ms = New MemoryStream(My.Resources.ptz_Left_Mid_Small)
                tmp = New Cursor(ms)

            Case CursorName.Ptz_Right_Large
                ms = New MemoryStream(My.Resources.ptz_Right_Large)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_Right_Mid_Large
                ms = New MemoryStream(My.Resources.ptz_Right_Mid_Large)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_Right_Mid
                ms = New MemoryStream(My.Resources.ptz_Right_Mid)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_Right_Mid_Small
                ms = New MemoryStream(My.Resources.ptz_Right_Mid_Small)
                tmp = New Cursor(ms)
            Case CursorName.Ptz_Right_Small
                ms = New MemoryStream(My.Resources.ptz_Right_Mid_Small)
                tmp = New Cursor(ms)


            Case CursorName.Magnify
                ms = New MemoryStream(My.Resources.MAGNIFY)
                tmp = New Cursor(ms)

            Case CursorName.MoveAllDirections
                ms = New MemoryStream(My.Resources.move_il)
                tmp = New Cursor(ms)

            Case CursorName.TrackNwSe
                ms = New MemoryStream(My.Resources.TRCKNWSE)
                tmp = New Cursor(ms)
            ' Reached for any value without a case, so tmp is never left unassigned when the
            ' function returns.
            Case Else
                tmp = Cursors.Default
        End Select
        Return tmp
    End Function

    ''' <summary>
    ''' Picks the color GetColor returns. Only SelectedCameraTitle ignores the theme.
    ''' </summary>
    Public Enum ColoredItem
        ''' <summary>
        ''' SelectedCameraTitle is 0, the default of an unset ColoredItem, so GetColor called with
        ''' an uninitialized value returns red, green and blue 216.
        ''' </summary>
        SelectedCameraTitle
        SelectedFont
        UnselectedCameraTitle
        UnselectedFont
    End Enum

    ''' <summary>
    ''' Inside this class, the name ButtonState resolves to this nested enum. It hides the
    ''' ButtonState enum of the same name from the imported System.Windows.Forms namespace. Code
    ''' outside the class has to write ImageManagement.ButtonState to get these four values. The
    ''' Windows Forms values are a different type and do not map onto them.
    ''' </summary>
    Public Enum ButtonState
        ''' <summary>
        ''' Normal is 0, the default of an unset ButtonState. GetAuxImage gives an uninitialized
        ''' state the Dark image of the code it is handling.
        ''' </summary>
        Normal
        Over
        Down
        ''' <summary>
        ''' GetAuxImage treats Small exactly like Normal and gives it the Dark image.
        ''' </summary>
        Small
    End Enum

    ''' <summary>
    ''' Returns one of four fixed text or title colors. The theme is chosen by ImageDark at call
    ''' time. Each nested CType first converts a constant to Byte, and a constant conversion
    ''' outside 0 to 255 is a compile error, so every channel is checked at build time. The
    ''' outer CType matches FromArgb's Integer parameters. The three-argument FromArgb sets
    ''' alpha to 255. A value outside ColoredItem leaves tmp at its default Color, which is all
    ''' zero and fully transparent (alpha 0), the same as Color.Empty.
    ''' </summary>
    Public Shared Function GetColor(ByVal iColorType As ColoredItem) As System.Drawing.Color
        Dim tmp As Color
        Select Case iColorType
            Case ColoredItem.SelectedCameraTitle
                ' Same in both themes: light gray, red 216, green 216, blue 216.
                tmp = Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer))

            Case ColoredItem.UnselectedCameraTitle
                ' Dark theme: red 88, green 89, blue 91, a dark gray. Light theme: 211, 211,
                ' 211, a light gray.
                If ImageDark Then
                    tmp = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(91, Byte), Integer))
                Else
                    tmp = Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
                End If
            Case ColoredItem.SelectedFont
                ' Dark theme: red 51, green 51, blue 77, a dark blue-gray. Light theme: 38,
                ' 38, 38, near black.
                If ImageDark Then
                    tmp = Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(77, Byte), Integer))
                Else
                    tmp = Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer))
                End If
            Case ColoredItem.UnselectedFont
                ' Dark theme: red 241, green 255, blue 255, near white. Light theme: 38, 38,
                ' 38. In the light theme the selected and unselected font colors are therefore
                ' identical.
                If ImageDark Then
                    tmp = Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
                Else
                    tmp = Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer))
                End If
        End Select
        Return tmp
    End Function


    ''' <summary>
    ''' Orange is 0, Green 1 and Blue 2. Every _Pressed case in GetImage has a branch for
    ''' exactly these three. A new member needs a branch in each of those blocks, or it returns
    ''' Nothing for that button. StyleSheetColor starts as Orange.
    ''' </summary>
    Public Enum StyleColor
        ''' <summary>
        ''' Orange is 0, so a StyleColor variable that was never assigned also reads Orange, the
        ''' same as the starting value of StyleSheetColor.
        ''' </summary>
        Orange
        Green
        Blue
    End Enum


End Class

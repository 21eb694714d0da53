<%-- Stand-in for the image server's upload page that 021's uiMstEmployee posts an employee photo to. --%>
<%@ WebHandler Class="WebServices.ImageUpload, WebServices" %>
